using System;
using System.Collections.Generic;
using System.Data.Common;
using System.Linq;


namespace FIMAN
{
    /// <summary>
    /// Stock exchange entry; NrWeb is the market number from the web source and Name its display
    /// text. Read adds unknown markets automatically.
    /// </summary>
    public class FIMANAktienMarkt
    {
        public int Nr { get; set; }
        public int NrWeb { get; set; }
        public string Name { get; set; }
        public SQLDatenbank SQLServer { get; set; }

        private bool Add(String LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool booRueckmeldung = false;
            // As in the other Add methods, the connection is disposed on leaving the using block.
            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NRWeb", System.Data.DbType.Int32, LSQLServer, this.NrWeb));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NAME", System.Data.DbType.String, LSQLServer, this.Name));
                Boolean openCon = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    openCon = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    booRueckmeldung = true;
                }
                catch (Exception exc)
                {
                    booRueckmeldung = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienMarkt:Add", exc);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(openCon, con);
                }
            }
            return booRueckmeldung;
        }

        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            String LStr_SQL = "INSERT INTO [AKTIEN_MAERKTE] (";
            LStr_SQL += "NRWeb,";
            LStr_SQL += "NAME)";
            LStr_SQL += "Values (@NRWeb";
            LStr_SQL += ",@NAME)";

            Pruefen(LSQLServer);

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            return Add(LStr_SQL, con, LMandant, LSQLServer);
        }

        /// <summary>
        /// Reports only whether a market with this web number exists; no row values are loaded.
        /// </summary>
        public static bool MaerkteAuslesen(int nrWeb, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool ok = false;
            string LStr_SQL = "";
            LStr_SQL = "select * from [AKTIEN_MAERKTE] where NRWeb=@NRWeb";
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;
            Boolean openCon = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStr_SQL;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NRWeb", System.Data.DbType.Int32, LSQLServer, nrWeb));
                openCon = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader;
                using (myDataReader = cmd.ExecuteReader())
                {
                    // Reading all rows only to set the flag means any row count above zero gives true.
                    while (myDataReader.Read())
                    {
                        ok = true;
                    }
                }
            }
            catch (Exception exc)
            {
                ok = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienMarkt:MaerkteAuslesen", exc);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(openCon, con);
            }
            return ok;
        }

        /// <summary>
        /// The helper opens and closes the connection itself; the caller only supplies it.
        /// </summary>
        private static List<FIMANAktienMarkt> Liste(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            List<FIMANAktienMarkt> Ergebnis = new List<FIMANAktienMarkt>();
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            Boolean openCon = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStr_SQL;
                openCon = FIMANDatenbank.conOpen(con);
                Ergebnis = auslesen(cmd, LMandant);
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienMarkt:Liste", exc.Message);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(openCon, con);
            }
            return Ergebnis;
        }

        public static List<FIMANAktienMarkt> Liste(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANAktienMarkt> Ergebnis = new List<FIMANAktienMarkt>();
            try
            {
                string LStr_SQL = "select * from [AKTIEN_MAERKTE] order by Name";
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                Ergebnis = Liste(LStr_SQL, con, LMandant, LSQLServer);
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienMarkt:Liste", exc);
                throw;
            }
            return Ergebnis;
        }

        private static List<FIMANAktienMarkt> auslesen(DbCommand cmd, FIMANMandant LMandant)
        {
            List<FIMANAktienMarkt> Ergebnis = new List<FIMANAktienMarkt>();

            try
            {
                DbDataReader myDataReader;
                using (myDataReader = cmd.ExecuteReader())
                {
                    while (myDataReader.Read())
                    {
                        FIMANAktienMarkt _FIMANAktienMarkt = new FIMANAktienMarkt();
                        if (_FIMANAktienMarkt.Auslesen(false, cmd, myDataReader, LMandant))
                        {
                            Ergebnis.Add(_FIMANAktienMarkt);
                        }
                    }
                }
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienMarkt:Auslesen", exc);
                throw;
            }

            return Ergebnis;
        }

        /// <summary>
        /// The first parameter and cmd and LMandant serve no purpose in the body; the result is
        /// true whenever the three columns were read without error.
        /// </summary>
        private bool Auslesen(bool booRueckmeldung, DbCommand cmd, DbDataReader myDataReader, FIMANMandant LMandant)
        {
            try
            {
                Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                Name = FIMANDatenbank.StringMyDataReader(myDataReader, "NAME");
                NrWeb = FIMANDatenbank.IntMyDataReader(myDataReader, "NRWeb");
                booRueckmeldung = true;
            }
            catch (Exception exc)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienMaerkte:auslesen", exc.Message);
                throw;
            }
            return booRueckmeldung;
        }

        /// <summary>
        /// Returns the stored name for the web market number, or VorgabeWert when none exists. An
        /// unknown number is inserted with Markt_Name as a side effect, but this call still returns
        /// VorgabeWert; later calls return the stored name.
        /// </summary>
        private static string Read(string LStr_SQL, int Markt_Nr, string VorgabeWert, string Markt_Name, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            string Rueckmeldung = VorgabeWert;
            bool booRueckmeldung = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            Boolean openCon = false;
            try
            {
                cmd.CommandText = LStr_SQL;
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NRWeb", System.Data.DbType.Int32, LSQLServer, Markt_Nr));
                openCon = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader;
                bool booAdd = false;
                using (myDataReader = cmd.ExecuteReader())
                {
                    while (myDataReader.Read())
                    {
                        // With duplicate NRWeb rows the last name read is returned.
                        Rueckmeldung = (string)myDataReader["NAME"];
                        booRueckmeldung = true;
                        booAdd = true;
                    }
                }
                if (!booAdd)
                {
                   FIMANAktienMarkt _FIMANAktienMarkt = new FIMANAktienMarkt();
                   _FIMANAktienMarkt.NrWeb = Markt_Nr; 
                   _FIMANAktienMarkt.Name = Markt_Name;
                   // Add opens its own connection after this reader has been closed.
                   _FIMANAktienMarkt.Add(LSQLServer, LMandant);
                }
            }
            catch (Exception exc)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienMarkt:Read", exc);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(openCon, con);
            }
            // booRueckmeldung is false only when no row was found, and Rueckmeldung then still
            // holds the default.
            if (booRueckmeldung == false)
            {
                Rueckmeldung = VorgabeWert;
            }
            return Rueckmeldung;
        }        

        public static string Read(int Markt_Nr, string VorgabeWert, string Markt_Name, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "select * from [AKTIEN_MAERKTE] where NRWeb=@NRWeb";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Read(LStr_SQL, Markt_Nr, VorgabeWert, Markt_Name, con, LMandant, LSQLServer);
        }

        /// <summary>
        /// Names are cut to 250 characters before insert or update.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            try
            {
                Name = FIMANDatenbank.LaengenPrüfung(Name, 250);
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienMarkt:Pruefen", exc);
                throw;
            }
        }

        private bool Change(String LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank SQLServer)
        {
            bool booRueckmeldung = false;
            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(SQLServer);
                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NAME", System.Data.DbType.String, SQLServer, Name));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NRWeb", System.Data.DbType.Int32, SQLServer, NrWeb));
                Boolean openCon = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    openCon = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    booRueckmeldung = true;
                }
                catch (Exception exc)
                {
                    booRueckmeldung = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienMarkt:Change", exc);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(openCon, con);
                }
            }
            return booRueckmeldung;
        }

        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // The update matches on NRWeb, so every row with that web number gets the new name.
            String LStr_SQL = " Update [AKTIEN_MAERKTE] set ";
            LStr_SQL += "NAME                           = @NAME ";
            LStr_SQL += "WHERE NRWeb                    = @NRWeb ";
            bool booRueckmeldung = false;
            Pruefen(LSQLServer);
            // Without a positive web number no update is attempted and false is returned.
            if (NrWeb > 0)  
            {
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                booRueckmeldung = Change(LStr_SQL, con, LMandant, LSQLServer);
            }
            return booRueckmeldung;
        }

        /// <summary>
        /// Removes every market row with no filter; afterwards Read will re-add markets as they are
        /// requested.
        /// </summary>
        public static bool Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool booRueckmeldung = false;
            try
            {
                booRueckmeldung = FIMANDatenbank.Datenbank_Befehl("Delete from AKTIEN_MAERKTE", LSQLServer, LMandant);
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienMarkt:Delete", exc);
                throw;
            }
            return booRueckmeldung;
        }
    }
}
