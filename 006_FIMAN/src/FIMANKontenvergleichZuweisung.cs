using System;
using System.Collections.Generic;
using System.Data.Common;
using System.Data.SqlServerCe;

namespace FIMAN
{
    /// <summary>
    /// One account number assigned to a comparison group; KontenvergleichNr holds the NR of the
    /// owning FIMANKontenvergleich row.
    /// </summary>
    public class FIMANKontenvergleichZuweisung
    {
		#region  Properties

		public int NR { get; set; }
        public int KontenvergleichNr { get; set; }
        public string Kontonummer { get; set; }
        #endregion

        #region functions

        #region Add

        /// <summary>
        /// Inserts the assignment; neither the existence of the group nor duplicate account numbers
        /// within a group are checked here.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string STr_SQL = @"INSERT INTO [KontenvergleichZuweisung] (";
			STr_SQL += @"KontenvergleichNr,";
			STr_SQL += @"Kontonummer)";
			STr_SQL += @"Values (@KontenvergleichNr,";
			STr_SQL += @"@Kontonummer)";
			// Kontonummer is shortened to 15 characters before the insert, so two longer numbers
			// that share their first 15 characters end up as the same stored value.
			Pruefen(LSQLServer);

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return (Add(STr_SQL, con, LMandant, LSQLServer));
        }

        private bool Add(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool Add = false;

            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);

                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KontenvergleichNr", System.Data.DbType.Int32, LSQLServer, KontenvergleichNr));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Kontonummer", System.Data.DbType.String, LSQLServer, Kontonummer));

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
                    // The log entry uses the class name of the group class, so errors from this
                    // method show up under FIMANKontenvergleich:Add.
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

        private void Pruefen(SQLDatenbank LSQLServer)
        {
            // Pruefen der Laenge der EInträge
            try
            {
                Kontonummer = FIMANDatenbank.LaengenPrüfung(Kontonummer, 15);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenvergleichZuweisung:pruefen", ex);
                throw;
            }
        }

        /// <summary>
        /// Removes one assignment row by its own NR, not by group, in a transaction.
        /// </summary>
        public bool Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Löschen = false;
            DbCommand CMD = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            CMD.Connection = con;
            CMD.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, NR));

            DbTransaction Statement = null;

            bool OpenCon = false;

            try
            {
                FIMANDatenbank.GetTimeout(CMD, LMandant);
                OpenCon = FIMANDatenbank.conOpen(con);

                Statement = con.BeginTransaction();
                CMD.Transaction = Statement;

                CMD.CommandText = "Delete from [KontenvergleichZuweisung] WHERE NR= @Nr";

                CMD.ExecuteNonQuery();

                Statement.Commit();

                Löschen = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenvergleichZuweisung:Delete", ex);
                // Statement is null until BeginTransaction has succeeded.
                if (Statement != null)
                    Statement.Rollback();
                Löschen = false;
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(OpenCon, con);
            }

            return (Löschen);
        }
        /// <summary>
        /// Lists the account numbers of one group, sorted by account number; an unknown group
        /// number yields an empty list.
        /// </summary>
        public static List<FIMANKontenvergleichZuweisung> Liste(int LInt_KontenvergleichNr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANKontenvergleichZuweisung> ListeErgebnis = new List<FIMANKontenvergleichZuweisung>();
            string sql = "Select * from [KontenvergleichZuweisung] where KontenvergleichNr=@KontenvergleichNr order by Kontonummer ASC";

            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@KontenvergleichNr", System.Data.DbType.Int32, LSQLServer, LInt_KontenvergleichNr));

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            ListeErgebnis = Liste(sql, ParameterListe, con, LMandant, LSQLServer);
            return (ListeErgebnis);
        }

        private static List<FIMANKontenvergleichZuweisung> Liste(string LStrSQL, List<DbParameter> ParameterListe, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            List<FIMANKontenvergleichZuweisung> Liste = new List<FIMANKontenvergleichZuweisung>();
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            // The parameters are copied onto a command of the active database type; entries whose
            // value is null are skipped, and their placeholder is then left without a value.
            foreach (DbParameter parameter in ParameterListe)
            {
                if (parameter.Value != null)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(parameter.ParameterName, parameter.DbType, LSQLServer, parameter.Value));
                }
            }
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
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenvergleichZuweisung:Liste", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(OpenCon, con);
            }

            return (Liste);
        }

        private static List<FIMANKontenvergleichZuweisung> Auslesen(DbCommand cmd, FIMANMandant LMandant)
        {
            List<FIMANKontenvergleichZuweisung> Liste = new List<FIMANKontenvergleichZuweisung>();

            try
            {

                using (DbDataReader dr = cmd.ExecuteReader())
                {
                while (dr.Read())
                {
                    FIMANKontenvergleichZuweisung objListe = new FIMANKontenvergleichZuweisung();
                    objListe.NR = FIMANDatenbank.IntMyDataReader(dr, "NR");
                    objListe.Kontonummer = FIMANDatenbank.StringMyDataReader(dr, "Kontonummer");
                    objListe.KontenvergleichNr = FIMANDatenbank.IntMyDataReader(dr, "KontenvergleichNr");
                    // Rows without a positive NR are not returned, the same rule as for groups.
                    if (objListe.NR > 0)
                    {
                        Liste.Add(objListe);
                    }
                }

                dr.Close();
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenvergleichZuweisung:auslesen", ex);
                throw;
            }

            return (Liste);
        }
        #endregion
    }
}
