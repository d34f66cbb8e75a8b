using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;

namespace FIMAN
{
    /// <summary>
    /// One vehicle of the fleet table, with its price, commission, dealer, currency and purchase
    /// date. The SUMME_ fields, SQLServer and Adresse_Schluessel are never written or read by the
    /// SQL here.
    /// </summary>
    public class FIMANFuhrpark
    {
        public int NR { get; set; }

        public string NAME { get; set; }

        public string FUHRPARK { get; set; }

        public string INFO { get; set; }

        public double KAUFSUMME { get; set; }

        public double PROVISION { get; set; }

        /// <summary>
        /// This is stored and read as it is given and is not computed from KAUFSUMME and PROVISION
        /// here. Callers must fill it themselves.
        /// </summary>
        public double GESAMTE_KAUFSUMME { get; set; }

        public string ART_FUHRPARK { get; set; }

        public string BILD { get; set; }

        public string BESCHREIBUNG { get; set; }

        public DateTime DATUM_KAUF { get; set; }

        public int KENNUNG { get; set; }

        public double SUMME_AUSGABEN { get; set; }

        public double SUMME_ANSCHAFFUNGEN { get; set; }

        public double SUMME_EINNAHMEN { get; set; }

        public string HAENDLER { get; set; }

        public string HAENDLER_ADRESSE_DRAVENO { get; set; }

        public SQLDatenbank SQLServer { get; set; }

        public string Waehrung { get; set; }

        public int Adresse_Schluessel
        { get; set; }

        #region Tasks

        /// <summary>
        /// Updates the row with the given nr, not the one in NR. For nr 0 or below, no SQL runs and
        /// it returns false. Pruefen still cuts the strings first, even then.
        /// </summary>
        public bool Change(int nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string strSQL = "";
            bool retval = false;

            Pruefen(LSQLServer);

            // This guard makes Change(0, ...) a silent no-op. It does not throw.
            if (nr > 0)
            {
                strSQL = "";
                strSQL += " Update Fuhrpark set ";
                strSQL += "Name                       = @Name,";
                strSQL += "Fuhrpark                   = @Fuhrpark ,";
                strSQL += "Info                       = @Info ,";
                strSQL += "Kaufsumme                  = @Kaufsumme ,";
                strSQL += "Waehrung                   = @Waehrung ,";
                strSQL += "Provision                  = @Provision ,";
                strSQL += "Gesamte_Kaufsumme          = @Gesamte_Kaufsumme ,";
                strSQL += "Haendler                   = @Haendler ,";
                strSQL += "Haendler_Adresse_Draveno    = @Haendler_Adresse_Draveno ,";
                strSQL += "Art_Fuhrpark               = @Art_Fuhrpark ,";
                strSQL += "Bild                       = @Bild ,";
                strSQL += "Beschreibung               = @Beschreibung ,";
                strSQL += "Datum_Kauf                 = @Datum_Kauf ,";
                strSQL += "Kennung                    = @Kennung ";
                strSQL += "WHERE NR                   = @NR ";

                // The using disposes the connection even though conClose also runs in finally.
                using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
                {
                    DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                    cmd.CommandText = strSQL;
                    cmd.Connection = con;

                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Name", DbType.String, LSQLServer, NAME));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Fuhrpark", DbType.String, LSQLServer, FUHRPARK));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Info", DbType.String, LSQLServer, INFO));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Kaufsumme", DbType.Double, LSQLServer, KAUFSUMME));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Provision", DbType.Double, LSQLServer, PROVISION));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Gesamte_Kaufsumme", DbType.Double, LSQLServer, GESAMTE_KAUFSUMME));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Haendler", DbType.String, LSQLServer, HAENDLER));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Haendler_Adresse_Draveno", DbType.String, LSQLServer, HAENDLER_ADRESSE_DRAVENO));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Art_Fuhrpark", DbType.String, LSQLServer, ART_FUHRPARK));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bild", DbType.String, LSQLServer, BILD));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Beschreibung", DbType.String, LSQLServer, BESCHREIBUNG));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Datum_Kauf", DbType.DateTime, LSQLServer, DATUM_KAUF));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Kennung", DbType.Int32, LSQLServer, KENNUNG));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, nr));

                    bool conOpenErfolg = false;
                    try
                    {
                        FIMANDatenbank.GetTimeout(cmd, LMandant);
                        conOpenErfolg = FIMANDatenbank.conOpen(con);
                        cmd.ExecuteNonQuery();
                        retval = true;
                    }
                    catch (Exception e)
                    {
                        retval = false;
                        // Only the message is logged here, so the stack trace is lost from the
                        // log. The exception itself is still rethrown.
                        FIMANLogging.WriteErrorLog("ERROR", "FIMANFuhrpark:Change", e.Message);
                        throw;
                    }
                    finally
                    {
                        FIMANDatenbank.conClose(conOpenErfolg, con);
                    }
                }
            }

            return retval;
        }

        /// <summary>
        /// Inserts a new vehicle. NR is left to the database and is not set on this object
        /// afterwards. Adresse_Schluessel and the SUMME_ fields are not stored.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string strSQL = "";
            bool retval = false;

            Pruefen(LSQLServer);
            strSQL = "";
            strSQL += " INSERT INTO [Fuhrpark] (";
            strSQL += "Name,";
            strSQL += "Fuhrpark,";
            strSQL += "Info,";
            strSQL += "Kaufsumme,";
            strSQL += "Waehrung,";
            strSQL += "Provision,";
            strSQL += "Gesamte_Kaufsumme,";
            strSQL += "Haendler,";
            strSQL += "Haendler_Adresse_Draveno,";
            strSQL += "Art_Fuhrpark,";
            strSQL += "Bild,";
            strSQL += "Beschreibung,";
            strSQL += "Datum_Kauf,";
            strSQL += "Kennung)";
            strSQL += "Values (@Name";
            strSQL += ",@Fuhrpark";
            strSQL += ",@Info";
            strSQL += ",@Kaufsumme";
            strSQL += ",@Waehrung";
            strSQL += ",@Provision";
            strSQL += ",@Gesamte_Kaufsumme";
            strSQL += ",@Haendler";
            strSQL += ",@Haendler_Adresse_Draveno";
            strSQL += ",@Art_Fuhrpark";
            strSQL += ",@Bild";
            strSQL += ",@Beschreibung";
            strSQL += ",@Datum_Kauf";
            strSQL += ",@Kennung)";

            using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = strSQL;
                cmd.Connection = con;

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Name", DbType.String, LSQLServer, NAME));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Fuhrpark", DbType.String, LSQLServer, FUHRPARK));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Info", DbType.String, LSQLServer, INFO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Kaufsumme", DbType.Double, LSQLServer, KAUFSUMME));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Provision", DbType.Double, LSQLServer, PROVISION));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Gesamte_Kaufsumme", DbType.Double, LSQLServer, GESAMTE_KAUFSUMME));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Haendler", DbType.String, LSQLServer, HAENDLER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Haendler_Adresse_Draveno", DbType.String, LSQLServer, HAENDLER_ADRESSE_DRAVENO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Art_Fuhrpark", DbType.String, LSQLServer, ART_FUHRPARK));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bild", DbType.String, LSQLServer, BILD));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Beschreibung", DbType.String, LSQLServer, BESCHREIBUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Datum_Kauf", DbType.DateTime, LSQLServer, DATUM_KAUF));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Kennung", DbType.Int32, LSQLServer, KENNUNG));

                bool conOpenErfolg = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    conOpenErfolg = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    retval = true;
                }
                catch (Exception e)
                {
                    retval = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANFuhrpark:Add", e.Message);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(conOpenErfolg, con);
                }
            }

            return retval;
        }

        #endregion Tasks



        #region GetTasks

        /// <summary>
        /// Searches by name part. The term is wrapped in % for LIKE, so an empty or null term
        /// matches every row. A % or _ typed inside the term still works as a wildcard.
        /// </summary>
        public static List<FIMANFuhrpark> ReadListe(string LStr_Suchbegriff, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANFuhrpark> retval = new List<FIMANFuhrpark>();
            string strSQL = "Select * from [Fuhrpark] where name like @Suchbegriff order by Name";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> Liste = new List<DbParameter>();
            Liste.Add(FIMANDatenbank.Parameter("@Suchbegriff", DbType.String, LSQLServer, "%" + LStr_Suchbegriff + "%"));
            return ReadListe(strSQL, con, Liste, LSQLServer, LMandant);
        }

        /// <summary>
        /// The same read loop as in the other list methods. Every row whose read succeeds is added,
        /// including those with NR 0 or below, unlike in Liste.
        /// </summary>
        private static List<FIMANFuhrpark> ReadListe(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANFuhrpark> retval = new List<FIMANFuhrpark>();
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
                    FIMANFuhrpark dummy = new FIMANFuhrpark();
                    if (dummy.Auslesen(myDataReader))
                    {
                        retval.Add(dummy);
                    }
                }
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFuhrpark_Readliste", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(conOpenErfolg, con);
            }
            return retval;
        }

        /// <summary>
        /// Loads one vehicle by number. It returns false and leaves the properties unchanged when
        /// nothing is found. Note that SQLServer and LMandant come in the other order here.
        /// </summary>
        public bool Read(int SuchID, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool retval = false;
            string strSQL;
            strSQL = "Select * from [FUHRPARK] WHERE NR=@nr order by NAME DESC";
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;
            bool conOpenErfolg = false;

            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = strSQL;
                // The name is @Nr while the SQL says @nr. This works only because the parameter
                // names are matched without regard to case.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, SuchID));
                conOpenErfolg = FIMANDatenbank.conOpen(con);

                DbDataReader myDataReader;
                myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    retval = Auslesen(myDataReader);
                }
            }
            catch (Exception e)
            {
                retval = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFuhrpark:Read", e.Message);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(conOpenErfolg, con);
            }

            return retval;
        }

        #endregion GetTasks

        #region Delete Tasks

        /// <summary>
        /// Deletes the expense and counter rows first, then the vehicle itself. This order keeps
        /// any child rows from being left pointing to a missing vehicle. Each step has its own
        /// transaction, so a failure part way leaves the earlier deletes in place.
        /// </summary>
        public bool Delete(int nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool retval = false;

            // DeleteWerte either returns true or throws, so these ifs never stop the chain with a
            // false.
            if (DeleteWerte(nr, "FuhrparkAusgaben", "Nr_Fuhrpark", LSQLServer, LMandant))
            {
                if (DeleteWerte(nr, "FuhrparkZaehler", "Nr_Fuhrpark", LSQLServer, LMandant))
                {
                    retval = DeleteWerte(nr, "Fuhrpark", "NR", LSQLServer, LMandant);
                }
            }

            return retval;
        }

        #endregion Delete Tasks

        #region Hilfsmethoden

        /// <summary>
        /// Cuts the strings to their column lengths before writing. The text fields take their
        /// limit from the database type through MaxLaenge_Nachrichtenfeld.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            NAME = FIMANDatenbank.LaengenPrüfung(NAME, 40);
            FUHRPARK = FIMANDatenbank.LaengenPrüfung(FUHRPARK, 40);
            INFO = Help.LaengePruefung(INFO, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
            HAENDLER = FIMANDatenbank.LaengenPrüfung(HAENDLER, 120);
            HAENDLER_ADRESSE_DRAVENO = FIMANDatenbank.LaengenPrüfung(HAENDLER_ADRESSE_DRAVENO, 40);
            ART_FUHRPARK = FIMANDatenbank.LaengenPrüfung(ART_FUHRPARK, 40);
            BILD = Help.LaengePruefung(BILD, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
            BESCHREIBUNG = Help.LaengePruefung(BESCHREIBUNG, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
            Waehrung = Helper.LaengePruefungWaehrung(Waehrung);
        }

        /// <summary>
        /// Deletes every row in Tabelle where Spalte equals nr. The table and column names are
        /// built into the SQL, so only fixed names from this class may be passed in.
        /// </summary>
        private bool DeleteWerte(int nr, string Tabelle, string Spalte, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool retval = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, nr));

            DbTransaction trans = null;

            bool conOpenErfolg = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                conOpenErfolg = FIMANDatenbank.conOpen(con);
                trans = con.BeginTransaction();
                cmd.Transaction = trans;
                // The text is set after the transaction starts. Only the command text changes per
                // table, while the @NR parameter stays the same.
                cmd.CommandText = "Delete from [" + Tabelle + "] WHERE " + Spalte + "= @NR";
                cmd.ExecuteNonQuery();
                trans.Commit();
                // The connection is closed in the finally, on success and on error alike.
                retval = true;
            }
            catch (Exception e)
            {
                // trans is still null if conOpen or BeginTransaction threw, so there is nothing to
                // roll back then.
                if (trans != null)
                {
                    trans.Rollback();
                }
                retval = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFuhrpark:DeleteWerte", e.Message);
                throw;
            }
            finally
            {
                if (trans != null)
                {
                    trans.Dispose();
                }
                FIMANDatenbank.conClose(conOpenErfolg, con);
            }
            return retval;
        }

        #endregion Hilfsmethoden

        #region Master XML

        /// <summary>
        /// Unlike ReadListe, LStr_Bezeichnung is passed with no % added, so the caller must supply
        /// any wildcards. Rows with NR 0 or below are dropped.
        /// </summary>
        public static List<FIMANFuhrpark> Liste(SQLDatenbank LSQLServer, string LStr_Bezeichnung, FIMANMandant LMandant)
        {
            List<FIMANFuhrpark> retval = new List<FIMANFuhrpark>();
            string strSQL = "";
            strSQL = "Select * from [Fuhrpark] where Name LIKE @Name order by Name DESC";
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@Name", DbType.String, LSQLServer, LStr_Bezeichnung));
            cmd.Connection = con;

            bool conOpenErfolg = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = strSQL;
                conOpenErfolg = FIMANDatenbank.conOpen(con);
                retval = Auslesen(cmd, LMandant);
            }
            catch (Exception e)
            {
                // Besides the error log file, this also writes the failure to the database log for
                // this client.
                FIMANLogging.Add("FIMANFuhrpark:Liste", e.Message, Konstanten.FassadeVersion(), LSQLServer, LMandant);
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFuhrpark:Liste", e.Message);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(conOpenErfolg, con);
            }

            return retval;
        }

        private static List<FIMANFuhrpark> Auslesen(DbCommand cmd, FIMANMandant LMandant)
        {
            List<FIMANFuhrpark> Liste = new List<FIMANFuhrpark>();
            try
            {
                DbDataReader myDataReader;
                myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANFuhrpark dummy = new FIMANFuhrpark();
                    if (dummy.Auslesen(myDataReader) && dummy.NR > 0)
                    {
                        Liste.Add(dummy);
                    }
                }
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFuhrpark:Auslesen", e.Message);
                throw;
            }
            return Liste;
        }

        /// <summary>
        /// Maps the reader's current row onto this instance by column name. The column names are
        /// matched as the reader treats case. Adresse_Schluessel and the SUMME_ fields are left
        /// untouched.
        /// </summary>
        public bool Auslesen(DbDataReader myDataReader)
        {
            bool retval = false;
            try
            {
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                NAME = FIMANDatenbank.StringMyDataReader(myDataReader, "NAME");
                FUHRPARK = FIMANDatenbank.StringMyDataReader(myDataReader, "FUHRPARK");
                INFO = FIMANDatenbank.StringMyDataReader(myDataReader, "INFO");
                KAUFSUMME = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KAUFSUMME");
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                PROVISION = FIMANDatenbank.DoubleMyDataReader(myDataReader, "PROVISION");
                GESAMTE_KAUFSUMME = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GESAMTE_KAUFSUMME");
                ART_FUHRPARK = FIMANDatenbank.StringMyDataReader(myDataReader, "ART_FUHRPARK");
                BILD = FIMANDatenbank.StringMyDataReader(myDataReader, "BILD");
                BESCHREIBUNG = FIMANDatenbank.StringMyDataReader(myDataReader, "BESCHREIBUNG");
                DATUM_KAUF = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_KAUF");
                KENNUNG = FIMANDatenbank.IntMyDataReader(myDataReader, "KENNUNG");
                HAENDLER = FIMANDatenbank.StringMyDataReader(myDataReader, "HAENDLER");
                HAENDLER_ADRESSE_DRAVENO = FIMANDatenbank.StringMyDataReader(myDataReader, "HAENDLER_ADRESSE_DRAVENO");
                retval = true;
            }
            catch (Exception e)
            {
                retval = false;
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORLagerBestand:auslesen", e.Message);
                throw;
            }

            return retval;
        }

        #endregion Master XML
    }
}
