using System;
using System.Collections.Generic;
using System.Data.Common;
using System.Data.SqlServerCe;

namespace FIMAN
{
    /// <summary>
    /// One named comparison group stored as a row of the Kontenvergleich table; its account numbers
    /// are held as FIMANKontenvergleichZuweisung rows that point at NR.
    /// </summary>
    public class FIMANKontenvergleich
    {
        #region  Properties

        public int NR { get; set; }
        public string Name { get; set; }
        #endregion

        #region functions
        /// <summary>
        /// Returns every group of the database sorted by name; an empty table yields an empty list,
        /// never null.
        /// </summary>
        public static List<FIMANKontenvergleich> Liste(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANKontenvergleich> ListeErgebnis = new List<FIMANKontenvergleich>();
            string sql = "Select * from [Kontenvergleich] order by Name ASC";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            ListeErgebnis = Liste(sql, con, LMandant, LSQLServer);
            return (ListeErgebnis);
        }

        /// <summary>
        /// Opens the connection only for the duration of the read and closes it in finally, so it
        /// is released on success and on error alike.
        /// </summary>
        private static List<FIMANKontenvergleich> Liste(string LStrSQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            List<FIMANKontenvergleich> Liste = new List<FIMANKontenvergleich>();
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;

            bool OpenCon = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                OpenCon = FIMANDatenbank.conOpen(con);
                Liste = Auslesen(cmd, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenvergleich:Liste", ex);
                throw;
            }
            finally
            {
                // OpenCon carries the result of conOpen, so conClose can tell whether this call
                // opened the connection.
                FIMANDatenbank.conClose(OpenCon, con);
            }

            return (Liste);
        }

        /// <summary>
        /// Rows with NR of zero or below are dropped, so callers only ever see groups with a
        /// positive key.
        /// </summary>
        private static List<FIMANKontenvergleich> Auslesen(DbCommand cmd, FIMANMandant LMandant)
        {
            List<FIMANKontenvergleich> Liste = new List<FIMANKontenvergleich>();

            try
            {

                DbDataReader dr = cmd.ExecuteReader();

                while (dr.Read())
                {
                    FIMANKontenvergleich objListe = new FIMANKontenvergleich();
                    objListe.NR = FIMANDatenbank.IntMyDataReader(dr, "NR");
                    objListe.Name = FIMANDatenbank.StringMyDataReader(dr, "Name");
                    // A non-positive NR is not accepted as a stored group, which keeps the result
                    // in line with the NR > 0 check in Change.
                    if (objListe.NR > 0)
                    {
                        Liste.Add(objListe);
                    }
                }

                dr.Close();
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenvergleich:auslesen", ex);
                throw;
            }

            return (Liste);
        }

        /// <summary>
        /// Deletes only the group row selected by NR inside a transaction; assignment rows that
        /// reference it are not touched here.
        /// </summary>
        public bool Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Löschen = false;
            DbCommand CMD = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            CMD.Connection = con;
            // The parameter is named @NR while the statement uses @Nr; both spellings have to keep
            // resolving to the same parameter.
            CMD.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, NR));

            DbTransaction Statement = null;

            bool OpenCon = false;

            try
            {
                FIMANDatenbank.GetTimeout(CMD, LMandant);
                OpenCon = FIMANDatenbank.conOpen(con);

                Statement = con.BeginTransaction();
                CMD.Transaction = Statement;

                CMD.CommandText = "Delete from [Kontenvergleich] WHERE NR= @Nr";

                CMD.ExecuteNonQuery();

                // The connection is closed in the finally block, on success and on error alike.
                Statement.Commit();

                Löschen = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenvergleich:Delete", ex);
                // Statement is still null if opening the connection or BeginTransaction fails, so
                // the rollback runs only after a transaction has been started.
                if (Statement != null)
                    Statement.Rollback();
                Löschen = false;
                throw;
            }
            finally
            {
                if (Statement != null)
                    Statement.Dispose();
                FIMANDatenbank.conClose(OpenCon, con);
            }

            return (Löschen);
        }

        #region Add

        /// <summary>
        /// Inserts a new group; NR is not set by this call, so the object keeps its old NR after
        /// the insert.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string STr_SQL = @"INSERT INTO [Kontenvergleich] (";
            STr_SQL += @"Name)";
            STr_SQL += @"Values (@Name)";
            // Pruefen runs before the connection is created, so an overlong name is shortened and
            // stored without an error.
            Pruefen(LSQLServer);

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return (Add(STr_SQL, con, LMandant, LSQLServer));
        }

        private bool Add(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool Add = false;

            // The using block disposes the connection after conClose, so this connection must not
            // be used again once the call returns.
            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);

                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Name", System.Data.DbType.String, LSQLServer, Name));

                bool OpenCon = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    OpenCon = FIMANDatenbank.conOpen(con);

                    cmd.ExecuteNonQuery();

                    Add = true;
                }
                catch (Exception ex)
                {
                    Add = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenvergleich:Add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(OpenCon, con);
                }
            }

            return Add;
        }
        #endregion

        /// <summary>
        /// Shortens Name to at most 250 characters, so Add and Change never send a longer value to
        /// the database.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            // Pruefen der Laenge der EInträge
            try
            {
                Name = FIMANDatenbank.LaengenPrüfung(Name, 250);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenvergleich:pruefen", ex);
                throw;
            }
        }

        /// <summary>
        /// Renames the group with this NR; if NR is zero or negative nothing is sent and the result
        /// is false.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string STr_SQL = " Update [Kontenvergleich] set ";
            STr_SQL += "Name                       = @Name  ";
            STr_SQL += "WHERE NR                   = @NR ";
            bool Geaendert = false;
            Pruefen(LSQLServer);

            // The name is checked and shortened before this test, so a call that does nothing
            // still changes Name on the object.
            if (NR > 0)
            {
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                Geaendert = Change(STr_SQL, con, LMandant, LSQLServer);
            }

            return (Geaendert);
        }

        private bool Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool Change = false;
            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);

                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Name", System.Data.DbType.String, LSQLServer, Name));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, NR));

                bool OpenCon = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    OpenCon = FIMANDatenbank.conOpen(con);

                    cmd.ExecuteNonQuery();

                    Change = true;
                }
                catch (Exception ex)
                {
                    Change = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenvergleich:Change", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(OpenCon, con);
                }
            }

            return Change;
        }

        #region Read

        /// <summary>
        /// Loads the group with SuchID into this object; true means a row was found, false means
        /// none matched and the properties keep their old values.
        /// </summary>
        public bool Read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Read = false;
            string STr_SQL = "";

            STr_SQL = "Select * from [Kontenvergleich] WHERE NR=@nr order by Name ASC";

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;

            bool OpenCon = false;

            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = STr_SQL;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Nr", System.Data.DbType.Int32, LSQLServer, SuchID));
                OpenCon = FIMANDatenbank.conOpen(con);

                Read = Auslesen(cmd);
            }
            catch (Exception ex)
            {
                Read = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenvergleich:Read", ex);
                throw;

            }
            finally
            {
                FIMANDatenbank.conClose(OpenCon, con);
            }

            return Read;
        }

        /// <summary>
        /// Copies the values of the last row read; since NR is the key, at most one row can be
        /// expected.
        /// </summary>
        private bool Auslesen(DbCommand cmd)
        {
            bool Read = false;

            try
            {
                // The reader is not closed here and is left open until the connection is closed in
                // Read.
                DbDataReader dr = cmd.ExecuteReader();

                while (dr.Read())
                {
                    NR = FIMANDatenbank.IntMyDataReader(dr, "NR");
                    Name = FIMANDatenbank.StringMyDataReader(dr, "Name");
                    Read = true;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenvergleich:Auslesen", ex);
                Read = false;
                throw;
            }

            return Read;
        }
        #endregion

        #endregion
    }
}
