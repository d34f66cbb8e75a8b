using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;

namespace FIMAN
{
    /// <summary>
    /// One row of the BUCHUNGSJAHR table: a key/text setting that belongs to one booking year. A
    /// year's settings are keyed by bjKey, so each key should appear at most once per year.
    /// </summary>
    public class FIMANBuchungsjahr
    {
        public int      bjID                            { get; set; }
        public string   bjBuchungsjahr                  { get; set; }
        public string   bjKey                           { get; set; }
        public string   bjText                          { get; set; }
        public DateTime bjTimestamp                     { get; set; }
        
        public FIMANBuchungsjahr()
        {
        }

        #region Add
        /// <summary>
        /// Shared worker for the public Add. The connection is closed again in finally, whether the
        /// insert succeeds or throws. The return value is only ever true, because every failure is
        /// logged and rethrown.
        /// </summary>
        private bool Add(string LStr_SQL, DbConnection con, bool IDermitteln, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool booRueckmeldung = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;
            bool Connected = false;
            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@bjBuchungsjahr", DbType.String, LSQLServer, bjBuchungsjahr));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@bjKey", DbType.String, LSQLServer, bjKey));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@bjText", DbType.String, LSQLServer, bjText));
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                Connected = FIMANDatenbank.conOpen(con);
                // ExecuteScalar returns the first column of the first result set. That is only the
                // new identity when the SQL ends in SELECT SCOPE_IDENTITY(), which the public Add
                // appends exactly when IDermitteln is set.
                if (IDermitteln)
                {
                    bjID = Convert.ToInt32(cmd.ExecuteScalar());
                }
                else
                {
                    cmd.ExecuteNonQuery();
                }
                booRueckmeldung = true;
            }
            catch (Exception e)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBuchungsjahr_Add", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(Connected, con);
            }
            return booRueckmeldung;
        }

        //Möglichkeiten IDermitteln: SQLite SELECT last_insert_rowid() ; SQL SCOPE_IDENTITY () ; MySQL  LAST_INSERT_ID()
        public bool Add(bool IDermitteln, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool booRueckmeldung = false;
            try
            {
                // This runs before the SQL is built, so a row with an empty key never reaches the
                // database. It also turns a null bjText into "".
                Buchungsjahr_pruefen();
                string LStr_SQL = "INSERT INTO [BUCHUNGSJAHR] ( bjBuchungsjahr, bjKey, bjText) Values (@bjBuchungsjahr,@bjKey,@bjText);";
                if (IDermitteln)
                {
                    // The SCOPE_IDENTITY() syntax is SQL Server only. Calling this with
                    // IDermitteln against another engine would fail at execution time.
                    LStr_SQL += " SELECT SCOPE_IDENTITY();";
                }

                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                booRueckmeldung = Add(LStr_SQL, con, IDermitteln, LMandant, LSQLServer);
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBuchungsjahr:Add", e);
                throw;
            }
            return booRueckmeldung;
        }
        #endregion

        #region Prüfung
        /// <summary>
        /// An empty bjKey is rejected. A null bjKey passes this check, because only "" is compared,
        /// and is then stored as null.
        /// </summary>
        private void Buchungsjahr_pruefen()
        {
            try
            {
                if (bjKey == "")
                {
                    throw new Exception("leider fehlt ein Einstellparameter: Buchungsjahr_pruefen (Buchungsjahr_pruefen)");
                }

                if (bjText is null)
                {
                    bjText = "";
                }
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBuchungsjahr:Buchungsjahr_pruefen", e);
                throw;
            }
        }
        #endregion

        #region Changen
        private bool Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool booRueckmeldung = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;

            bool Connected = false;
            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@bjBuchungsjahr", DbType.String, LSQLServer, bjBuchungsjahr));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@bjText", DbType.String, LSQLServer, bjText));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@bjKey", DbType.String, LSQLServer, bjKey));
                // This is bound to the same value as @bjBuchungsjahr. The update can therefore
                // only rewrite bjText, never move a row to another year.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@bjBuchungsjahr2", DbType.String, LSQLServer, bjBuchungsjahr));


                FIMANDatenbank.GetTimeout(cmd, LMandant);
                Connected = FIMANDatenbank.conOpen(con);
                cmd.ExecuteNonQuery();

                booRueckmeldung = true;
            }
            catch (Exception e)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBuchungsjahr:Change", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(Connected, con);
            }
            return booRueckmeldung;
        }

        /// <summary>
        /// Updates the row matched by bjKey and bjBuchungsjahr. If no row matches, nothing is
        /// changed and the method still returns true.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool booRueckmeldung = false;
            try
            {
                Buchungsjahr_pruefen();

                string LStr_SQL = "Update [BUCHUNGSJAHR] set "
                                  + " bjBuchungsjahr =                  @bjBuchungsjahr"

                                  + ", bjText =                          @bjText         "

                                  + "WHERE bjKey =                     @bjKey          "
                                  + " AND   bjBuchungsjahr =            @bjBuchungsjahr2";

                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                booRueckmeldung = Change(LStr_SQL, con, LMandant, LSQLServer);
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBuchungsjahr:Change", e);
                throw;
            }
            return booRueckmeldung;
        }
        #endregion

        #region Read
        /// <summary>
        /// Returns every setting of the given year as key -&gt; text. The fixed default keys are
        /// always present, with "" for any that are missing from the table. A null year is queried
        /// as "".
        /// </summary>
        public static Dictionary<string, string> ReadListe(string LStr_Buchungsjahr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Dictionary<string, string> bjListe = new Dictionary<string, string>();
            try
            {
                string LStr_SQL = "select * from " + "[BUCHUNGSJAHR]" + " WHERE bjBuchungsjahr=@bjBuchungsjahr";
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                List<DbParameter> ParameterListe = new List<DbParameter>();
                ParameterListe.Add(FIMANDatenbank.Parameter("@bjBuchungsjahr", DbType.String, LSQLServer, LStr_Buchungsjahr ?? ""));
                bjListe = ReadListe(LStr_Buchungsjahr, LStr_SQL, con, ParameterListe, LSQLServer, LMandant);
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBuchungsjahr:ReadListe1", e);
                throw;
            }
            return bjListe;
        }

        private static Dictionary<string, string> ReadListe(string LStr_Buchungsjahr, string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Dictionary<string, string> bjListe = new Dictionary<string, string>();
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            bool Connected = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                foreach (DbParameter parameter in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(parameter.ParameterName, parameter.DbType, LSQLServer, parameter.Value));
                }

                Connected = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = cmd.ExecuteReader();

                while (myDataReader.Read())
                {
                    FIMANBuchungsjahr FMW_bj = new FIMANBuchungsjahr();

                    #region myDataReader
                    if (FMW_bj.Auslesen(myDataReader))
                    {
                        // Dictionary.Add throws if the same bjKey occurs twice in one year. The
                        // whole read then fails, is logged and rethrown.
                        bjListe.Add(FMW_bj.bjKey, FMW_bj.bjText);
                    }
                    #endregion
                }
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBuchungsjahr:ReadListe2", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(Connected, con);
            }

            // This runs after the reader loop and the connection close, so the defaults are added
            // without holding the connection open.
            bjListe = Listecheck(bjListe);
            return bjListe;
        }

        /// <summary>
        /// Makes sure every standard setting key exists in the result. Keys that are already
        /// present keep their stored text; only absent ones are added with "".
        /// </summary>
        private static Dictionary<string, string> Listecheck(Dictionary<string, string> bj)
        {
            try
            {
                bj = Check(bj, "Versionsnummer");
                bj = Check(bj, "Buchungsjahr");
                bj = Check(bj, "BENUTZERNAME");
                bj = Check(bj, "KENNWORT");

                bj = Check(bj, "Kennwortabfrage");
                // Listing a key twice is harmless, because Check leaves existing keys untouched.
                bj = Check(bj, "Kennwortabfrage");

                bj = Check(bj, "Buchungsjahr_Datum_Beginn");
                bj = Check(bj, "Buchungsjahr_Datum_Ende");
                bj = Check(bj, "Plan_Max_Zeilen");
                bj = Check(bj, "Plan_Max_Klassen");

                bj = Check(bj, "AbSchluss");

                bj = Check(bj, "BILANZKENNZAHL_neuer_Gewinn");
                bj = Check(bj, "BILANZKENNZAHL_neues_Kapital");
                bj = Check(bj, "BILANZKENNZAHL_altes_Kapital");
                bj = Check(bj, "Journal_Änderungen_gegenüber_HGB");

                bj = Check(bj, "Datum_HGB_Verstoss");


                bj = Check(bj, "BILANZKENNZAHL_Summe_Aktiv_Konten");
                bj = Check(bj, "BILANZKENNZAHL_Summe_Passiv_Konten");
                bj = Check(bj, "BILANZKENNZAHL_Ertrag");
                bj = Check(bj, "BILANZKENNZAHL_Aufwand");
                bj = Check(bj, "BILANZKENNZAHL_Summe_kurzfr_Fremdkapital");

                bj = Check(bj, "BILANZKENNZAHL_Summe_langfr_Fremdkapital");
                bj = Check(bj, "BILANZKENNZAHL_Summe_kurzfr_Forderungen");
                bj = Check(bj, "BILANZKENNZAHL_Summe_langfr_Forderungen");
                bj = Check(bj, "BILANZKENNZAHL_Summe_Bankkonten");
                bj = Check(bj, "BILANZKENNZAHL_Summe_Kassenkonten");

                bj = Check(bj, "SystemKonto_EBK");
                bj = Check(bj, "SystemKonto_GuV");
                bj = Check(bj, "SystemKonto_EigenKapital");
                bj = Check(bj, "SystemKonto_SBK");

                bj = Check(bj, "JournalVersion");
                bj = Check(bj, "KontoauszugVersion");
                bj = Check(bj, "MindestVersion");

                bj = Check(bj, "Menues_anzeigen_FIBU_Nutzung");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBuchungsjahr:Listecheck", e);
                throw;
            }

            return bj;
        }

        /// <summary>
        /// Adds name with an empty text when it is not yet a key. The indexer throws
        /// KeyNotFoundException for a missing key, and that exception is what triggers the insert.
        /// </summary>
        private static Dictionary<string, string> Check(Dictionary<string, string> bj, string name)
        {
            try
            {
                _ = bj[name];
            }
            catch (Exception)
            {
                try
                {
                    bj.Add(name, "");
                }
                catch (Exception e)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANBuchungsjahr:Check", e);
                    throw;
                }
            }
            return bj;
        }

        /// <summary>
        /// If the query returns several rows, the loop leaves this object holding the last one.
        /// With no rows at all, every field is reset to empty, and bjID to 0.
        /// </summary>
        private bool Read(string LStr_SQL, string Key, string Buchungsjahr, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool booRueckmeldung = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            cmd.CommandText = LStr_SQL;
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@bjKey", DbType.String, LSQLServer, Key));
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@bjBuchungsjahr", DbType.String, LSQLServer, Buchungsjahr));

            bool Connected = false;
            FIMANDatenbank.GetTimeout(cmd, LMandant);
            // The connection is opened outside the try, so a failure in conOpen or ExecuteReader
            // skips the logging and the conClose in finally.
            Connected = FIMANDatenbank.conOpen(con);

            DbDataReader myDataReader = cmd.ExecuteReader();
            try
            {
                while (myDataReader.Read())
                {
                    booRueckmeldung = Auslesen(myDataReader);
                }
            }

            catch (Exception e)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBuchungsjahr:Read", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(Connected, con);
            }

            // This resets the fields so that a lookup that finds nothing does not leave values
            // from an earlier read in the object.
            if (!booRueckmeldung)
            {
                bjBuchungsjahr = "";
                bjKey = "";
                bjText = "";
                bjID = 0;
            }
            return booRueckmeldung;
        }

        /// <summary>
        /// Copies the current reader row into this object. The return is true on success; any read
        /// error is logged and rethrown.
        /// </summary>
        private bool Auslesen(DbDataReader myDataReader)
        {
            bool booRueckmeldung = false;
            try
            {

                bjBuchungsjahr = FIMANDatenbank.StringMyDataReader(myDataReader, "bjBuchungsjahr");
                bjKey = FIMANDatenbank.StringMyDataReader(myDataReader, "bjKey");
                bjText = FIMANDatenbank.StringMyDataReader(myDataReader, "bjText");
                bjID = FIMANDatenbank.IntMyDataReader(myDataReader, "bjID");

                booRueckmeldung = true;
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBuchungsjahr:auslesen", e);
                throw;
            }
            return booRueckmeldung;
        }

        /// <summary>
        /// Loads the single setting named Key for the given booking year into this object. Returns
        /// false, with the fields cleared, when no such row exists.
        /// </summary>
        public bool Read(string Key, string Buchungsjahr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool booRueckmeldung = false;
            try
            {
                string LStr_SQL = "select * from " + "[BUCHUNGSJAHR]" + " WHERE bjKey=           @bjKey " +
                                                                   " AND   bjBuchungsjahr=  @bjBuchungsjahr";
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

                booRueckmeldung = Read(LStr_SQL, Key, Buchungsjahr, con, LMandant, LSQLServer);

            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBuchungsjahr:Read", e);
                throw;
            }
            return booRueckmeldung;
        }
        #endregion
    }
}
