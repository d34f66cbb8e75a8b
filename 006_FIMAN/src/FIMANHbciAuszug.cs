using ObteNix;
using System;
using System.Collections.Generic;
using System.Data.Common;

namespace FIMAN
{
    /// <summary>
    /// One saved online-banking statement, kept per type (Art) and date (Datum), with the account
    /// and the raw content.
    /// </summary>
    public class FIMANHbciAuszug
    {
        public Int64 NR { get; set; }
        /// <summary>
        /// Upper limit for the content length that Pruefen applies to Inhalt.
        /// </summary>
        public const int Laenge_Inhalt = 2000000000;
        public int Art { get; set; }
        public DateTime Datum { get; set; }
        public string Inhalt { get; set; }
        public string Konto { get; set; }
        /// <summary>
        /// Upsert keyed on Art and Datum: when a row exists it is updated, otherwise a new row is
        /// inserted.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool lBoo_return = false;
            // Read overwrites all fields with the stored row, so the new content and account are
            // kept here and put back afterwards.
            string lStr_Inhalt = Inhalt;
            string lStr_Konto = Konto;
            if (Read(Art, Datum, LSQLServer, LMandant))
            {
                Inhalt = lStr_Inhalt;
                Konto = lStr_Konto;
                // After Read, NR holds the key of the existing row, so Change updates exactly that
                // row.
                lBoo_return = Change(LSQLServer, LMandant);
            }
            else
            {
                string lStr_SQL = "INSERT INTO [HBCIAuszug] (";
                lStr_SQL += "Art            ,";
                lStr_SQL += "Datum          ,";
                lStr_SQL += "Konto          ,";
                lStr_SQL += "Inhalt         )";

                lStr_SQL += "Values (@Art    ";
                lStr_SQL += ",@Datum         ";
                lStr_SQL += ",@Konto         ";
                lStr_SQL += ",@Inhalt       )";
                Pruefen(LSQLServer);
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                lBoo_return = Add(lStr_SQL, con, LSQLServer, LMandant);
            }
            return lBoo_return;
        }

        private bool Add(string LStr_SQL, DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool lBoo_return = false;
            DbCommand dbcmd = FIMANDatenbank.Command(LSQLServer);
            dbcmd.CommandText = LStr_SQL;
            dbcmd.Connection = con;

            bool war_offen = false;
            try
            {
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Art", System.Data.DbType.Int32, LSQLServer, Art));
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Datum", System.Data.DbType.DateTime, LSQLServer, Datum));
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto", System.Data.DbType.String, LSQLServer, Konto));
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Inhalt", System.Data.DbType.String, LSQLServer, Inhalt));
                FIMANDatenbank.GetTimeout(dbcmd, LMandant);
                war_offen = FIMANDatenbank.conOpen(con);
                dbcmd.ExecuteNonQuery();
                lBoo_return = true;
            }
            catch (Exception ex)
            {
                lBoo_return = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANHbciAuszug_Add", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(war_offen, con);
            }
            return lBoo_return;
        }

        private void Pruefen(SQLDatenbank LSQLServer)
        {
            Inhalt = Help.LaengePruefung(Inhalt, Laenge_Inhalt);
            Konto = Help.LaengePruefung(Konto, 15);
        }

        private bool Auslesen(DbDataReader myDataReader)
        {
            bool lBoo_return = false;
            try
            {
                // NR is Int64 but is read through the Int32 helper, so keys beyond the Int32 range
                // do not fit here.
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "Nr");
                Art = FIMANDatenbank.IntMyDataReader(myDataReader, "Art");
                Datum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Datum");
                Konto = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto");
                Inhalt = FIMANDatenbank.StringMyDataReader(myDataReader, "Inhalt");
                lBoo_return = true;
            }
            catch (Exception ex)
            {
                lBoo_return = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANHbciAuszug_Auslesen", ex);
                throw;
            }
            return lBoo_return;
        }

        /// <summary>
        /// Executes the command and loads the last row it returns; it returns false when there are
        /// no rows, and the fields are then left unchanged.
        /// </summary>
        private bool Auslesen(DbCommand cmd)
        {
            bool lBoo_return = false;
            try
            {
                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    NR = FIMANDatenbank.IntMyDataReader(myDataReader, "Nr");
                    Art = FIMANDatenbank.IntMyDataReader(myDataReader, "Art");
                    Datum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Datum");
                    Konto = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto");
                    Inhalt = FIMANDatenbank.StringMyDataReader(myDataReader, "Inhalt");
                    lBoo_return = true;
                }
            }
            catch (Exception ex)
            {
                lBoo_return = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANHbciAuszug_auslesen", ex);
                throw;
            }
            return lBoo_return;
        }

        /// <summary>
        /// Updates the row with this object's NR; Art and Datum are rewritten too, so they can move
        /// the record to another key pair.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string lStr_SQL = "Update [HBCIAuszug] set Art = @Art, ";
            lStr_SQL += "Datum          = @Datum          , ";
            lStr_SQL += "Konto          = @Konto          , ";
            lStr_SQL += "Inhalt         = @Inhalt           ";
            lStr_SQL += "WHERE NR = @NR";
            Pruefen(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Change(lStr_SQL, con, LSQLServer, LMandant);
        }

        /// <summary>
        /// Disposes the given connection when done; unlike the other database methods, it sets no
        /// client-profile timeout.
        /// </summary>
        private bool Change(String LStr_SQL, DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean lBoo_Return = false;
            using (con)
            {
                DbCommand dbcmd = FIMANDatenbank.Command(LSQLServer);
                dbcmd.CommandText = LStr_SQL;
                dbcmd.Connection = con;

                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Art", System.Data.DbType.Int32, LSQLServer, Art));
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Datum", System.Data.DbType.DateTime, LSQLServer, Datum));
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto", System.Data.DbType.String, LSQLServer, Konto));
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Inhalt", System.Data.DbType.String, LSQLServer, Inhalt));
                // NR is bound as Int32, so a larger Int64 value does not fit this parameter type.
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, NR));

                bool con_war_offen = false;
                try
                {
                    con_war_offen = FIMANDatenbank.conOpen(con);
                    dbcmd.ExecuteNonQuery();
                    lBoo_Return = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANHbciAuszug_change", ex);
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
        /// The key is an int that is concatenated into the SQL text, so only numeric text can end
        /// up in the statement.
        /// </summary>
        public bool Delete(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool lBoo_return = false;
            try
            {
                lBoo_return = FIMANDatenbank.Datenbank_Befehl("Delete From [HBCIAuszug] WHERE NR = " + LInt_Nr.ToString(), LSQLServer, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANHbciAuszug_delete", ex);
                throw;
            }
            return lBoo_return;
        }

        /// <summary>
        /// Loads the statement with the given NR into this object; it returns false when no row has
        /// that key.
        /// </summary>
        public bool ReadNR(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            String lStrSQL = "Select * from [HBCIAuszug] where NR= @NR";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            System.Collections.Generic.List<DbParameter> ParameterListe = new System.Collections.Generic.List<DbParameter>();

            ParameterListe.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, LInt_Nr));
            return Read(lStrSQL, con, ParameterListe, LSQLServer, LMandant);
        }

        /// <summary>
        /// Same lookup as the private Read overload, but callable from outside to load the
        /// statement for one type and date.
        /// </summary>
        public bool ReadDatum(int LInt_Art, DateTime LDat_Datum, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            String lStrSQL = "Select * from [HBCIAuszug] where Art= @Art and Datum=@Datum";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            System.Collections.Generic.List<DbParameter> ParameterListe = new System.Collections.Generic.List<DbParameter>();

            ParameterListe.Add(FIMANDatenbank.Parameter("@Art", System.Data.DbType.Int32, LSQLServer, LInt_Art));
            ParameterListe.Add(FIMANDatenbank.Parameter("@Datum", System.Data.DbType.DateTime, LSQLServer, LDat_Datum));
            return Read(lStrSQL, con, ParameterListe, LSQLServer, LMandant);
        }
        private bool Read(int LInt_Art, DateTime LDat_Datum, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            String lStrSQL = "Select * from [HBCIAuszug] where Art= @Art and Datum=@Datum";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            System.Collections.Generic.List<DbParameter> ParameterListe = new System.Collections.Generic.List<DbParameter>();

            ParameterListe.Add(FIMANDatenbank.Parameter("@Art", System.Data.DbType.Int32, LSQLServer, LInt_Art));
            ParameterListe.Add(FIMANDatenbank.Parameter("@Datum", System.Data.DbType.DateTime, LSQLServer, LDat_Datum));
            return Read(lStrSQL, con, ParameterListe, LSQLServer, LMandant);
        }

        /// <summary>
        /// Binds copies of the parameters to a new command and fills this object from the result;
        /// the flag from conOpen means only a connection opened here gets closed.
        /// </summary>
        private bool Read(String LStrSQL, DbConnection con, System.Collections.Generic.List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean lBoo_return = false;
            DbCommand dbcmd = FIMANDatenbank.Command(LSQLServer);
            dbcmd.Connection = con;
            bool war_offen = false;
            try
            {
                FIMANDatenbank.GetTimeout(dbcmd, LMandant);
                dbcmd.CommandText = LStrSQL;
                foreach (DbParameter dbp in ParameterListe)
                {
                    dbcmd.Parameters.Add(FIMANDatenbank.Parameter(dbp.ParameterName, dbp.DbType, LSQLServer, dbp.Value));
                }
                war_offen = FIMANDatenbank.conOpen(con);
                lBoo_return = Auslesen(dbcmd);
            }
            catch (Exception ex)
            {
                lBoo_return = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANHbciAuszug_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(war_offen, con);
            }
            return lBoo_return;
        }

        /// <summary>
        /// Lists the statements of one type and account, newest first; the list is empty when none
        /// match.
        /// </summary>
        public static List<FIMANHbciAuszug> ReadListe(int LInt_Art, string LStr_Konto, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANHbciAuszug> Liste = new List<FIMANHbciAuszug>();

            string lStrSQL = "Select * from [HBCIAuszug] where Art = @Art and Konto=@Konto order by Datum DESC";

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            System.Collections.Generic.List<DbParameter> ParameterListe = new System.Collections.Generic.List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@Art", System.Data.DbType.Int32, LSQLServer, LInt_Art));
            ParameterListe.Add(FIMANDatenbank.Parameter("@Konto", System.Data.DbType.String, LSQLServer, LStr_Konto));
            return ReadListe(lStrSQL, con, ParameterListe, LSQLServer, LMandant);
        }

        private static System.Collections.Generic.List<FIMANHbciAuszug> ReadListe(String LStrSQL, DbConnection con, System.Collections.Generic.List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            System.Collections.Generic.List<FIMANHbciAuszug> Liste = new System.Collections.Generic.List<FIMANHbciAuszug>();
            DbCommand dbcmd = FIMANDatenbank.Command(LSQLServer);
            dbcmd.Connection = con;

            bool war_offen = false;
            try
            {
                FIMANDatenbank.GetTimeout(dbcmd, LMandant);

                dbcmd.CommandText = LStrSQL;

                foreach (DbParameter dbp in ParameterListe)
                {
                    dbcmd.Parameters.Add(FIMANDatenbank.Parameter(dbp.ParameterName, dbp.DbType, LSQLServer, dbp.Value));
                }

                war_offen = FIMANDatenbank.conOpen(con);

                DbDataReader lDb_reader = dbcmd.ExecuteReader();

                while (lDb_reader.Read())
                {
                    FIMANHbciAuszug lAnlBestandteil = new FIMANHbciAuszug();
                    if (lAnlBestandteil.Auslesen(lDb_reader))
                    {
                        Liste.Add(lAnlBestandteil);
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANHbciAuszug_Readliste", ex);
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
