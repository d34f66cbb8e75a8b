using System;
using System.Data;
using System.Collections.Generic;
using FIMANHelper;
using System.Data.Common;

namespace FIMAN
{
    /// <summary>
    /// One news feed source: a provider name and a link, stored in the RSS table.
    /// </summary>
    public class FIMANRSS
    {
        public Int64 NR { get; set; }
        public string Anbieter { get; set; }
        public string Link { get; set; }

        #region Add/Delete/Change

        /// <summary>
        /// Trims both fields first, then hands the new connection to the private Add, which opens
        /// and closes it.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string Str_SQL = "INSERT INTO [RSS] (";
            Str_SQL += "Anbieter          ,";
            Str_SQL += "Link )";

            Str_SQL += "Values (@Anbieter ";
            Str_SQL += ",@Link )";

            Pruefen(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Add(Str_SQL, con, LSQLServer, LMandant);
        }
        /// <summary>
        /// This overload closes the connection through conClose but, unlike Change, does not
        /// dispose it.
        /// </summary>
        private bool Add(string LStr_SQL, DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            bool BooReck = false;

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;

            bool BooOpen = false;
            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Anbieter", DbType.String, LSQLServer, Anbieter));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Link", DbType.String, LSQLServer, Link));
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                BooOpen = FIMANDatenbank.conOpen(con);

                cmd.ExecuteNonQuery();
                BooReck = true;
            }
            catch (Exception ex)
            {
                BooReck = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANRSS_add", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(BooOpen, con);
            }

            return BooReck;
        }

        /// <summary>
        /// Trims Anbieter to 100 characters and Link to 256.
        /// </summary>
        void Pruefen(SQLDatenbank LSQLServer)
        {
            Anbieter = Help.LaengePruefung(Anbieter, 100);
            Link = Help.LaengePruefung(Link, 256);
        }
        /// <summary>
        /// Fills this object from the current reader row; the key column is read as "Nr", and the
        /// int value is widened into the Int64 NR.
        /// </summary>
        private bool Auslesen(DbDataReader myDataReader)
        {
            bool BooReck = false;
            try
            {
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "Nr");
                Anbieter = FIMANDatenbank.StringMyDataReader(myDataReader, "Anbieter");
                Link = FIMANDatenbank.StringMyDataReader(myDataReader, "Link");
                BooReck = true;
            }
            catch (Exception ex)
            {
                BooReck = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANRSS_Auslesen", ex);
                throw;
            }
            return BooReck;
        }
        /// <summary>
        /// Reads all rows of the command into this object, so the last row wins; returns false when
        /// there are none.
        /// </summary>
        private bool Auslesen(DbCommand cmd)
        { 
            bool LBooReckmeldung = false;

            try
            {
                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    NR = FIMANDatenbank.IntMyDataReader(myDataReader, "Nr");

                    Anbieter = FIMANDatenbank.StringMyDataReader(myDataReader, "Anbieter");
                    Link = FIMANDatenbank.StringMyDataReader(myDataReader, "Link");

                    LBooReckmeldung = true;

                }

            }
            catch (Exception ex)
            {
                LBooReckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANRSS_auslesen", ex);
                throw;
            }
            return LBooReckmeldung;
        }
        /// <summary>
        /// Updates the feed row with this NR; unlike the other classes there is no NR &gt; 0 guard,
        /// so a zero NR runs an update that matches no row.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            string Str_SQL = "Update [RSS] set Anbieter = @Anbieter, ";
            Str_SQL += "Link           = @Link      ";
            Str_SQL += "WHERE NR = @NR";

            Pruefen(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Change(Str_SQL, con, LSQLServer, LMandant);
        }
        /// <summary>
        /// Owns the connection it is given and disposes it with the using block.
        /// </summary>
        private bool Change(string LStr_SQL, DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            bool BooReck = false;
            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Anbieter", DbType.String, LSQLServer, Anbieter));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Link", DbType.String, LSQLServer, Link));
                // NR is an Int64 but is bound as Int32, so only values within the Int32 range fit.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));

                bool BooOpen = false;
                // No GetTimeout call is made here, so this command keeps the timeout of
                // FIMANDatenbank.Command.
                try
                {
                    BooOpen = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    BooReck = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANRSS_change", ex);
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
        /// Deletes by the number passed in, not by this object's NR; the integer is appended to the
        /// statement text, so no parameter is bound.
        /// </summary>
        public bool Delete(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool BooReck = false;
            try
            {
                BooReck = FIMANDatenbank.Datenbank_Befehl("Delete From [RSS] WHERE NR = " + LInt_Nr.ToString(), LSQLServer, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANRSS_delete", ex);
                throw;
            }

            return BooReck;
        }
        #endregion

        #region Readliste
        /// <summary>
        /// Returns all feed sources sorted by Anbieter; the parameter list is empty because the
        /// query takes no values.
        /// </summary>
        public static List<FIMANRSS> ReadListe(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANRSS> LListeSQLServer = new List<FIMANRSS>();
            string Str_SQL = "Select * from [RSS] order by Anbieter ASC";

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> ParameterListe = new List<DbParameter>();
            return ReadListe(Str_SQL, con, ParameterListe, LSQLServer, LMandant);
        }
        private static List<FIMANRSS> ReadListe(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            List<FIMANRSS> LListeSQLServer = new List<FIMANRSS>();
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;

            bool BooOpen = false;

            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                // Each given parameter is rebuilt through FIMANDatenbank.Parameter, so the
                // provider-specific type is created for this command.
                foreach (DbParameter Parameter in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(Parameter.ParameterName, Parameter.DbType, LSQLServer, Parameter.Value));
                }
                BooOpen = FIMANDatenbank.conOpen(con);

                DbDataReader myDataReader;
                myDataReader = cmd.ExecuteReader();

                while (myDataReader.Read())
                {
                    FIMANRSS ff = new FIMANRSS();
                    if (ff.Auslesen(myDataReader))
                    {
                        LListeSQLServer.Add(ff);
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANRSS_Readliste", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(BooOpen, con);
            }

            return LListeSQLServer;
        }
        #endregion
        /// <summary>
        /// Loads the feed with NR equal to SuchID; returns false if none matches, and the fields
        /// keep their earlier values.
        /// </summary>
        public bool Read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool BooReck = false;
            string Str_SQL = "";

            Str_SQL = "Select * from [RSS] WHERE NR=@nr ";

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            bool BooOpen = false;

            try
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.Connection = con;
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = Str_SQL;

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, SuchID));
                BooOpen = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = cmd.ExecuteReader();

                while (myDataReader.Read())
                {
                    BooReck = Auslesen(myDataReader);
                }
            }
            catch (Exception ex)
            {
                BooReck = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANRSS_Read", ex);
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
