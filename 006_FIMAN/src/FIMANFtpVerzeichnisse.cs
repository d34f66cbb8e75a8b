using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;

namespace FIMAN
{
    /// <summary>
    /// One row of the FTPVerzeichnisse table: a local folder, the upload folder it maps to and a
    /// file extension. NR is the key the database assigns, and Change and ReadNR need it.
    /// </summary>
    public class FIMANFtpVerzeichnisse
    {
        #region Variablen

        #region Konstanten

        /// <summary>
        /// These lengths are what Pruefen cuts the strings to before Add and Change. Keep them
        /// equal to the column sizes, or inserts of longer text fail.
        /// </summary>
        public const int Laenge_Verzeichnis = 255;
        public const int Laenge_VerzeichnisFTP = 255;
        public const int Laenge_Endung = 10;

        #endregion Konstanten

        public long NR { get; set; }

        #endregion Variablen

        public string Verzeichnis { get; set; }

        public string VerzeichnisFTP { get; set; }

        public string Endung { get; set; }

        #region TASKS

        /// <summary>
        /// Inserts this object as a new row. NR is not sent, so after the insert this instance
        /// still holds its old NR. Any failure is logged and rethrown, so callers see an exception
        /// rather than a false return.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool retval = false;
            string strSQL = "INSERT INTO [FTPVerzeichnisse] (";
            strSQL += "Verzeichnis          ,";
            strSQL += "Endung               ,";
            strSQL += "VerzeichnisFTP       )";
            strSQL += "Values (@Verzeichnis, ";
            strSQL += "@Endung,              ";
            strSQL += "@VerzeichnisFTP       )";
            try
            {
                // The length check runs before the connection is fetched, so the values that get
                // written are always the cut-down ones.
                Pruefen();
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                retval = Add(strSQL, con, LSQLServer, LMandant);
            }
            catch (Exception e)
            {
                retval = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFtpVerzeichnisse_add", e);
                throw;
            }
            return retval;
        }

        /// <summary>
        /// Binds the parameters by name. Their order here does not have to match the VALUES list.
        /// </summary>
        private bool Add(string LStr_SQL, DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool retval = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;
            bool conOpenErfolg = false;
            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Verzeichnis", DbType.String, LSQLServer, Verzeichnis));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VerzeichnisFTP", DbType.String, LSQLServer, VerzeichnisFTP));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Endung", DbType.String, LSQLServer, Endung));
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                // conClose is given this flag so that it only closes a connection that this call
                // opened.
                conOpenErfolg = FIMANDatenbank.conOpen(con);
                cmd.ExecuteNonQuery();
                retval = true;
            }
            catch (Exception e)
            {
                retval = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFtpVerzeichnisse_add", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(conOpenErfolg, con);
            }

            return retval;
        }

        /// <summary>
        /// Aufgabe: Prüft, ob die vorhandenen Attribute inhaltlich OK sind
        /// </summary>
        private void Pruefen()
        {
            Verzeichnis = Help.LaengePruefung(Verzeichnis, Laenge_Verzeichnis);
            VerzeichnisFTP = Help.LaengePruefung(VerzeichnisFTP, Laenge_VerzeichnisFTP);
            Endung = Help.LaengePruefung(Endung, FIMANFtpVerzeichnisse.Laenge_Endung);
        }

        /// <summary>
        /// Fills this instance from the reader's current row and does not advance the reader.
        /// ReadListe uses it once per row.
        /// </summary>
        private bool Auslesen(DbDataReader myDataReader)
        {
            bool retval = false;
            try
            {
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "Nr");
                Verzeichnis = FIMANDatenbank.StringMyDataReader(myDataReader, "Verzeichnis");
                VerzeichnisFTP = FIMANDatenbank.StringMyDataReader(myDataReader, "VerzeichnisFTP");
                Endung = FIMANDatenbank.StringMyDataReader(myDataReader, "Endung");
                retval = true;
            }
            catch (Exception e)
            {
                retval = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFtpVerzeichnisse_Auslesen", e);
                throw;
            }

            return retval;
        }

        /// <summary>
        /// Reads every row the command returns. When there are several, the last one wins. It
        /// returns false only when there is no row, and then the properties keep their earlier
        /// values.
        /// </summary>
        private bool Auslesen(DbCommand cmd)
        {
            bool retval = false;
            try
            {
                DbDataReader myDataReader;
                myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    NR = FIMANDatenbank.IntMyDataReader(myDataReader, "Nr");
                    Verzeichnis = FIMANDatenbank.StringMyDataReader(myDataReader, "Verzeichnis");
                    VerzeichnisFTP = FIMANDatenbank.StringMyDataReader(myDataReader, "VerzeichnisFTP");
                    Endung = FIMANDatenbank.StringMyDataReader(myDataReader, "Endung");
                    retval = true;
                }
            }
            catch (Exception e)
            {
                retval = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFtpVerzeichnisse_auslesen", e);
                throw;
            }

            return retval;
        }

        /// <summary>
        /// Updates the row whose key equals the current NR. If no row matches, nothing changes and
        /// it still returns true.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool retval = false;
            string strSQL = "Update [FTPVerzeichnisse] set Verzeichnis = @Verzeichnis, ";
            strSQL += "Endung                 = @Endung,     ";
            strSQL += "VerzeichnisFTP         = @VerzeichnisFTP     ";
            strSQL += "WHERE NR = @NR";
            try
            {
                Pruefen();
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                retval = Change(strSQL, con, LSQLServer, LMandant);
            }
            catch (Exception e)
            {
                retval = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFtpVerzeichnisse_Change", e);
                throw;
            }
            return retval;
        }

        private bool Change(string LStr_SQL, DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool retval = false;
            // The using disposes the connection passed in, so the caller must not reuse it after
            // this call.
            using (con)
            {
                DbCommand Cmd = FIMANDatenbank.Command(LSQLServer);
                Cmd.CommandText = LStr_SQL;
                Cmd.Connection = con;
                Cmd.Parameters.Add(FIMANDatenbank.Parameter("@Verzeichnis", DbType.String, LSQLServer, Verzeichnis));
                Cmd.Parameters.Add(FIMANDatenbank.Parameter("@VerzeichnisFTP", DbType.String, LSQLServer, VerzeichnisFTP));
                Cmd.Parameters.Add(FIMANDatenbank.Parameter("@Endung", DbType.String, LSQLServer, Endung));
                // NR is a long but is bound as Int32.
                Cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));
                bool conOpenErfolg = false;
                try
                {
                    conOpenErfolg = FIMANDatenbank.conOpen(con);
                    Cmd.ExecuteNonQuery();
                    retval = true;
                }
                catch (Exception e)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANFtpVerzeichnisse_change", e);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(conOpenErfolg, con);
                }
            }

            return retval;
        }

        /// <summary>
        /// The number is built into the SQL text. This is only possible because LInt_Nr is an int,
        /// so the text can hold nothing but digits.
        /// </summary>
        public bool Delete(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool retval = false;
            try
            {
                retval = FIMANDatenbank.Datenbank_Befehl("Delete From [FTPVerzeichnisse] WHERE NR = " + LInt_Nr.ToString(), LSQLServer, LMandant);
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFtpVerzeichnisse_delete", e);
                throw;
            }
            return retval;
        }

        #endregion TASKS

        #region GETTASKS

        /// <summary>
        /// Loads the row with the given number into this instance. It returns false when no row
        /// exists. The ORDER BY has no effect on a single key.
        /// </summary>
        public bool ReadNR(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool retval = false;
            try
            {
                string strSQL;
                strSQL = "Select * from [FTPVerzeichnisse] where NR=@DBNR order by Verzeichnis";
                DbConnection con;
                con = FIMANDatenbank.GetConnection(LSQLServer);
                List<DbParameter> Liste = new List<DbParameter>();
                Liste.Add(FIMANDatenbank.Parameter("@DBNR", DbType.Int32, LSQLServer, LInt_Nr));
                retval = Read(strSQL, con, Liste, LSQLServer, LMandant);
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFtpVerzeichnisse_ReadNR", e);
                throw;
            }

            return retval;
        }

        private bool Read(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool retval = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            bool conOpenErfolg = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                foreach (DbParameter p in ParameterListe)
                {
                    // Copies each parameter into a new one made for this provider, so the caller's
                    // list is never attached to the command.
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(p.ParameterName, p.DbType, LSQLServer, p.Value));
                }

                conOpenErfolg = FIMANDatenbank.conOpen(con);
                retval = Auslesen(cmd);
            }
            catch (Exception e)
            {
                retval = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFtpVerzeichnisse_read", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(conOpenErfolg, con);
            }

            return retval;
        }

        /// <summary>
        /// Returns all mappings sorted by local folder. An empty table gives an empty list, not
        /// null.
        /// </summary>
        public static List<FIMANFtpVerzeichnisse> ReadListe(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANFtpVerzeichnisse> retval = new List<FIMANFtpVerzeichnisse>();
            try
            {
                string strSQL;
                strSQL = "Select * from [FTPVerzeichnisse] order by Verzeichnis ASC";
                DbConnection con;
                con = FIMANDatenbank.GetConnection(LSQLServer);
                List<DbParameter> Liste = new List<DbParameter>();
                retval = ReadListe(strSQL, con, Liste, LSQLServer, LMandant);
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFtpVerzeichnisse_ReadListe", e);
                throw;
            }
            return retval;
        }

        private static List<FIMANFtpVerzeichnisse> ReadListe(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANFtpVerzeichnisse> retval = new List<FIMANFtpVerzeichnisse>();
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            bool conOpenErfolg = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                foreach (DbParameter p in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(p.ParameterName, p.DbType, LSQLServer, p.Value));
                }

                conOpenErfolg = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader;
                myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANFtpVerzeichnisse dummy = new FIMANFtpVerzeichnisse();
                    // Only rows that read without error are added. A failing row throws, so the
                    // whole list is lost.
                    if (dummy.Auslesen(myDataReader))
                    {
                        retval.Add(dummy);
                    }
                }
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFtpVerzeichnisse_Readliste", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(conOpenErfolg, con);
            }
            return retval;
        }

        #endregion GETTASKS
    }
}
