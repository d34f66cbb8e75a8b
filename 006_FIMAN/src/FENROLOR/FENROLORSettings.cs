using FENROLOR;
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Linq;

namespace FENROLOR
{
    /// <summary>
    /// Settings
    /// </summary>
    public class FENROLORSettings
    {
        /// <summary>
        /// Satznummer
        /// </summary>
        public int NR { get; set; }

        /// <summary>
        /// Vorgabe-ID
        /// </summary>
        public string Setting_KeyID { get; set; }

        /// <summary>
        /// Vorgabewert
        /// </summary>
        public string Setting_KeyValue { get; set; }

        /// <summary>
        /// Bezeichnung
        /// </summary>
        public string Setting_KeyBez { get; set; }

        /// <summary>
        /// Wann wurde der Datensatz letztmalig geschrieben 
        /// </summary>
        public DateTime Setting_Datum { get; set; }

        public SQLDatenbank SQLServer { get; set; }

        /// <summary>
        /// 0=wird nicht in den Speicher eingelesen
        /// 1=wird in den Speicher eingelesen
        /// </summary>
        public int Setting_Cachen { get; set; }
        public static List<FENROLORSettings> VorgabeListe = new List<FENROLORSettings>();
        /// <summary>
        /// Updates the Setting_KeyValue of every cache entry with the same key, or adds the given
        /// object itself when none matches; other fields of an existing entry keep their old
        /// values.
        /// </summary>
        private static void Werte_in_Cache_speichern(FENROLORSettings setting)
        {
            try
            {
                bool ok = false;
                Helper.StringInt R = new Helper.StringInt("", 0);
                if (VorgabeListe != null)
                {
                    // The loop does not stop at the first match, so duplicate keys in the list are
                    // all updated.
                    for (int i = 0; i < VorgabeListe.Count; i++)
                    {
                        if (VorgabeListe[i].Setting_KeyID == setting.Setting_KeyID)
                        {
                            VorgabeListe[i].Setting_KeyValue = setting.Setting_KeyValue;
                            ok = true;
                        }
                    }
                }
                if (ok == false)
                {
                    VorgabeListe.Add(setting);
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORSettings_Werte_in_Cache_speichern", ex);
                throw;
            }
        }
        /// <summary>
        /// Same cache update as above, but builds a new entry from the key, value and cache flag
        /// when the key is not cached yet; the cache flag of an existing entry is not changed.
        /// </summary>
        private static void Werte_in_Cache_speichern(string KeyID, string KeyValue, int Cachen)
        {
            try
            {
                bool ok = false;
                Helper.StringInt R = new Helper.StringInt("", 0);
                if (VorgabeListe != null)
                {
                    for (int i = 0; i < VorgabeListe.Count; i++)
                    {
                        if (VorgabeListe[i].Setting_KeyID == KeyID)
                        {
                            VorgabeListe[i].Setting_KeyValue = KeyValue;
                            ok = true;
                        }
                    }
                }
                if (ok == false)
                {
                    FENROLORSettings F = new FENROLORSettings();
                    F.Setting_KeyID = KeyID;
                    F.Setting_KeyValue = KeyValue;
                    F.Setting_Cachen = Cachen;
                    VorgabeListe.Add(F);
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORSettings_Werte_in_Cache_speichern", ex);
                throw;
            }
        }
        /// <summary>
        /// Updates all columns of the row identified by NR; the using block disposes the passed
        /// connection, so the caller must not use it afterwards.
        /// </summary>
        private Boolean Change(DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            Boolean fBoo_OK = false;
            String LStr_Sql = "";
            LStr_Sql += " Update [SETTINGS] set ";
            LStr_Sql += "Setting_KeyID                  = @Setting_KeyID,";
            LStr_Sql += "Setting_KeyValue               = @Setting_KeyValue ,";
            LStr_Sql += "Setting_Cachen                 = @Setting_Cachen ,";
            LStr_Sql += "Setting_Datum                  = @Setting_Datum ,";
            LStr_Sql += "Setting_KeyBez                 = @Setting_KeyBez ";
            LStr_Sql += "WHERE NR                       = @NR ";
            try
            {
                using (con)
                {
                    {
                        DbCommand Com = FIMANDatenbank.Command(LSQLServer);
                        Com.CommandText = LStr_Sql;
                        Com.Connection = con;
                        Com.Parameters.Add(FIMANDatenbank.Parameter("@Setting_KeyID", System.Data.DbType.String, LSQLServer, Setting_KeyID));
                        Com.Parameters.Add(FIMANDatenbank.Parameter("@Setting_KeyValue", System.Data.DbType.String, LSQLServer, Setting_KeyValue));
                        Com.Parameters.Add(FIMANDatenbank.Parameter("@Setting_Cachen", System.Data.DbType.Int32, LSQLServer, Setting_Cachen));
                        Com.Parameters.Add(FIMANDatenbank.Parameter("@Setting_Datum", System.Data.DbType.DateTime, LSQLServer, Setting_Datum));
                        Com.Parameters.Add(FIMANDatenbank.Parameter("@Setting_KeyBez", System.Data.DbType.String, LSQLServer, Setting_KeyBez));
                        Com.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, NR));

                        bool conOpenedHere = false;
                        try
                        {
                            FIMANDatenbank.GetTimeout(Com, LMandant);
                            conOpenedHere = FIMANDatenbank.conOpen(con);
                            Com.ExecuteNonQuery();
                            fBoo_OK = true;
                        }
                        catch (Exception ex)
                        {
                            fBoo_OK = false;
                            FIMANLogging.WriteErrorLog("ERROR","FENROLORSettings_change", ex);
                            throw;
                        }
                        finally
                        {
                            FIMANDatenbank.conClose(conOpenedHere, con);
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORSettings:Change", ex);
                throw;
            }
            return fBoo_OK;
        }
        /// <summary>
        /// Every text column is passed through LaengenPrüfung with a limit of 250 before it is
        /// written.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            try
            {
                Setting_KeyID = FIMANDatenbank.LaengenPrüfung(Setting_KeyID, 250);
                Setting_KeyValue = FIMANDatenbank.LaengenPrüfung(Setting_KeyValue, 250);
                Setting_KeyBez = FIMANDatenbank.LaengenPrüfung(Setting_KeyBez, 250);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORSettings:Pruefen", ex);
                throw;
            }
        }

        /// <summary>
        /// Updates the row by Setting_KeyID instead of NR; the KeyID parameter is not used, and the
        /// key comes from the Setting_KeyID property.
        /// </summary>
        public bool Change(string KeyID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool fBoo_OK = false;
            try
            {
                Pruefen(LSQLServer);
                String LStr_Sql = "";
                LStr_Sql += " Update [SETTINGS] set ";
                LStr_Sql += "Setting_KeyValue               = @Setting_KeyValue ,";
                LStr_Sql += "Setting_Cachen                 = @Setting_Cachen ,";
                LStr_Sql += "Setting_Datum                  = @Setting_Datum ,";
                LStr_Sql += "Setting_KeyBez                 = @Setting_KeyBez ";
                LStr_Sql += "WHERE Setting_KeyID            = @Setting_KeyID ";
                using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
                {
                    DbCommand Com = FIMANDatenbank.Command(LSQLServer);
                    Com.CommandText = LStr_Sql;
                    Com.Connection = con;
                    Com.Parameters.Add(FIMANDatenbank.Parameter("@Setting_KeyValue", System.Data.DbType.String, LSQLServer, Setting_KeyValue));
                    Com.Parameters.Add(FIMANDatenbank.Parameter("@Setting_Cachen", System.Data.DbType.Int32, LSQLServer, Setting_Cachen));
                    Com.Parameters.Add(FIMANDatenbank.Parameter("@Setting_Datum", System.Data.DbType.DateTime, LSQLServer, Setting_Datum));
                    Com.Parameters.Add(FIMANDatenbank.Parameter("@Setting_KeyBez", System.Data.DbType.String, LSQLServer, Setting_KeyBez));
                    Com.Parameters.Add(FIMANDatenbank.Parameter("@Setting_KeyID", System.Data.DbType.String, LSQLServer, Setting_KeyID));
                    bool conOpenedHere = false;
                    try
                    {
                        FIMANDatenbank.GetTimeout(Com, LMandant);
                        conOpenedHere = FIMANDatenbank.conOpen(con);
                        if (Com.ExecuteNonQuery() > 0)
                        {
                            fBoo_OK = true;
                        }
                    }
                    catch (Exception ex)
                    {
                        fBoo_OK = false;
                        FIMANLogging.WriteErrorLog("ERROR", "FENROLORSettings_change", ex);
                        throw;
                    }
                    finally
                    {
                        FIMANDatenbank.conClose(conOpenedHere, con);
                    }
                }
            }
            catch (Exception ex)
            {
                fBoo_OK = false;
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORSettings_change2", ex);
                throw;
            }
            return fBoo_OK;
        }
        /// <summary>
        /// Only a record with an NR above zero, such as one loaded by Read, is updated; for a new
        /// object this returns false without touching the database.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool fBoo_OK = false;
            Pruefen(LSQLServer);
            if (NR > 0)
            {
                fBoo_OK = Change(FIMANDatenbank.GetConnection(LSQLServer), LMandant, LSQLServer);
            }
            return fBoo_OK;
        }

        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Pruefen(LSQLServer);
            return Add(FIMANDatenbank.GetConnection(LSQLServer), LMandant, LSQLServer);
        }

        /// <summary>
        /// Deletes every row with the given key inside a transaction; the cached entry in
        /// VorgabeListe is left in place.
        /// </summary>
        public bool Delete(string LStr_Key, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean fBoo_OK = false;
            DbCommand Com = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            Com.Connection = con;
            Com.Parameters.Add(FIMANDatenbank.Parameter("@Setting_KeyID", System.Data.DbType.String, LSQLServer, LStr_Key));

            DbTransaction DbT = null;
            bool conOpenedHere = false;
            try
            {
                FIMANDatenbank.GetTimeout(Com, LMandant);
                conOpenedHere = FIMANDatenbank.conOpen(con);
                DbT = con.BeginTransaction();
                Com.Transaction = DbT;
                Com.CommandText = "Delete from [SETTINGS] WHERE Setting_KeyID= @Setting_KeyID";
                Com.ExecuteNonQuery();
                DbT.Commit();
                FIMANDatenbank.conClose(conOpenedHere, con);
                fBoo_OK = true;
            }
            catch (Exception ex)
            {
                if (DbT != null)
                {
                    DbT.Rollback();
                }
                fBoo_OK = false;
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORSetting_delete", ex);
                throw;
            }

            return fBoo_OK;
        }
        /// <summary>
        /// Inserts a new row without NR, so the number is assigned by the database; the using block
        /// disposes the passed connection.
        /// </summary>
        private Boolean Add(DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            String LStr_Sql = "";
            Boolean fBoo_OK = false;
            Pruefen(LSQLServer);
            LStr_Sql = "";
            LStr_Sql += "INSERT INTO [SETTINGS] (";
            LStr_Sql += "Setting_KeyID,";
            LStr_Sql += "Setting_KeyValue,";
            LStr_Sql += "Setting_Cachen,";
            LStr_Sql += "Setting_Datum,";
            LStr_Sql += "Setting_KeyBez)";
            LStr_Sql += "Values (@Setting_KeyID";
            LStr_Sql += ",@Setting_KeyValue";
            LStr_Sql += ",@Setting_Cachen";
            LStr_Sql += ",@Setting_Datum";
            LStr_Sql += ",@Setting_KeyBez)";

            using (con)
            {
                {

                    DbCommand Com = FIMANDatenbank.Command(LSQLServer);
                    Com.CommandText = LStr_Sql;
                    Com.Connection = con;
                    Com.Parameters.Add(FIMANDatenbank.Parameter("@Setting_KeyID", System.Data.DbType.String, LSQLServer, Setting_KeyID));
                    Com.Parameters.Add(FIMANDatenbank.Parameter("@Setting_KeyValue", System.Data.DbType.String, LSQLServer, Setting_KeyValue));
                    Com.Parameters.Add(FIMANDatenbank.Parameter("@Setting_Cachen", System.Data.DbType.Int32, LSQLServer, Setting_Cachen));
                    Com.Parameters.Add(FIMANDatenbank.Parameter("@Setting_Datum", System.Data.DbType.DateTime, LSQLServer, Setting_Datum));
                    Com.Parameters.Add(FIMANDatenbank.Parameter("@Setting_KeyBez", System.Data.DbType.String, LSQLServer, Setting_KeyBez));

                    bool conOpenedHere = false;
                    try
                    {
                        FIMANDatenbank.GetTimeout(Com, LMandant);
                        conOpenedHere = FIMANDatenbank.conOpen(con);
                        Com.ExecuteNonQuery();
                        fBoo_OK = true;
                    }
                    catch (Exception ex)
                    {
                        fBoo_OK = false;
                        FIMANLogging.WriteErrorLog("ERROR", "FENROLORSettings_add", ex);
                        throw;
                    }
                    finally
                    {
                        FIMANDatenbank.conClose(conOpenedHere, con);
                    }
                }
            }

            return fBoo_OK;
        }
        /// <summary>
        /// Loads the row for KeyID into this object; with several rows the last one wins, and with
        /// none the fields stay unchanged and false is returned.
        /// </summary>
        public Boolean Read(string KeyID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean fBoo_OK = false;
            String LStr_Sql = "";
            LStr_Sql = "Select * from [Settings] WHERE Setting_KeyID=@Setting_KeyID";
            DbCommand Com = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            Com.Connection = con;
            bool conOpenedHere = false;
            try
            {
                FIMANDatenbank.GetTimeout(Com, LMandant);
                Com.CommandText = LStr_Sql;
                Com.Parameters.Add(FIMANDatenbank.Parameter("@Setting_KeyID", System.Data.DbType.String, LSQLServer, KeyID));
                conOpenedHere = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader;
                myDataReader = Com.ExecuteReader();
                while (myDataReader.Read())
                {
                    fBoo_OK = Auslesen(myDataReader);
                }
            }
            catch (Exception ex)
            {
                fBoo_OK = false;
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORSettings_Read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(conOpenedHere, con);
            }
            return fBoo_OK;
        }
        private Boolean Auslesen(DbDataReader myDataReader)
        {
            bool fBoo_OK = false;
            try
            {
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                Setting_KeyID = FIMANDatenbank.StringMyDataReader(myDataReader, "Setting_KeyID");
                Setting_KeyValue = FIMANDatenbank.StringMyDataReader(myDataReader, "Setting_KeyValue");
                Setting_Cachen = FIMANDatenbank.IntMyDataReader(myDataReader, "Setting_Cachen");
                Setting_Datum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Setting_Datum");
                Setting_KeyBez = FIMANDatenbank.StringMyDataReader(myDataReader, "Setting_KeyBez");
                fBoo_OK = true;
            }
            catch (Exception ex)
            {
                fBoo_OK = false;
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORSettings_Auslesen", ex);
                throw;
            }
            return fBoo_OK;
        }
        
        /// <summary>
        /// Writes a setting by updating an existing row or inserting a new one, then updates the
        /// in-memory cache.
        /// </summary>
        public static void SettingSchreiben(string Setting_KeyID, string Setting_KeyBez, SQLDatenbank LSQLServer, string Setting_KeyValue, FIMANMandant LMandant)
        {
            try
            {
                FENROLORSettings FS = new FENROLORSettings();
                // An existing row keeps its stored number (Setting_Cachen) through the update.
                FS.Read(Setting_KeyID, LSQLServer, LMandant);
                FS.Setting_KeyID = Setting_KeyID;
                FS.Setting_KeyBez = Setting_KeyBez;
                FS.Setting_KeyValue = Setting_KeyValue;
                FS.Setting_Datum = DateTime.Now;
                //Wenn es den Datensatz gibt, dann ändern
                bool ok = FS.Change(Setting_KeyID, LSQLServer, LMandant);
                if (ok == false)
                {
                    FIMANLogging.WriteErrorLog("Info", "SettingSchreiben", "Diesen Wert gibt es noch nicht:" + Setting_KeyID);
                    bool ok2 = FS.Add(FIMANDatenbank.GetConnection(LSQLServer), LMandant, LSQLServer);
                    if (ok2 == false)
                    {
                        FIMANLogging.WriteErrorLog("ERROR", "SettingSchreiben", "Dieser Wert kann nicht angelegt werden:" + Setting_KeyID);
                    }
                }
                //Wert im Cache speichern
                Werte_in_Cache_speichern(FS);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORSettings:SettingSchreiben", ex);
                throw;
            }
        }
        /// <summary>
        /// Replaces broken umlaut sequences and HTML entities with plain characters and removes a
        /// fixed set of tags; the order matters, because the replacements run one after the other
        /// on the already changed text.
        /// </summary>
        public static String HTML_Wandler(String LStr_Text)
        {
            char chr34 = (char)34;
            LStr_Text = LStr_Text.Replace("Ã¼", "ü");
            LStr_Text = LStr_Text.Replace("Ã¤", "ä");
            LStr_Text = LStr_Text.Replace("Ã¶", "ö");
            LStr_Text = LStr_Text.Replace("ÃŸ", "ß");
            LStr_Text = LStr_Text.Replace("\\" + chr34, chr34.ToString());
            LStr_Text = LStr_Text.Replace("Ãœ", "Ü");
            LStr_Text = LStr_Text.Replace("Ã„", "Ä");
            LStr_Text = LStr_Text.Replace("&#228;", "Ä");
            LStr_Text = LStr_Text.Replace("Ã–", "Ö");
            LStr_Text = LStr_Text.Replace("&#214;", "Ö");
            LStr_Text = LStr_Text.Replace("&#243;", "O");
            LStr_Text = LStr_Text.Replace("&#233;", "E");
            LStr_Text = LStr_Text.Replace("&#235;", "E");
            LStr_Text = LStr_Text.Replace("&auml;", "ä");
            LStr_Text = LStr_Text.Replace("&#xE4;", "ä");
            // Forms without the leading ampersand are replaced after the full forms, so a leftover
            // "#xE4;" is still turned into an umlaut.
            LStr_Text = LStr_Text.Replace("#xE4;", "ä");

            LStr_Text = LStr_Text.Replace("&Auml;", "Ä");

            LStr_Text = LStr_Text.Replace("&uuml;", "ü");
            LStr_Text = LStr_Text.Replace("$#xFC;", "ü");
            LStr_Text = LStr_Text.Replace("#xFC;", "ü");

            LStr_Text = LStr_Text.Replace("&Uuml;", "Ü");
            LStr_Text = LStr_Text.Replace("&#252;", "Ü");
            LStr_Text = LStr_Text.Replace("&#220;", "Ü");

            LStr_Text = LStr_Text.Replace("&ouml;", "ö");
            LStr_Text = LStr_Text.Replace("&Ouml;", "Ö");
            LStr_Text = LStr_Text.Replace("&#246;", "Ö");

            LStr_Text = LStr_Text.Replace("&szlig;", "ß");
            LStr_Text = LStr_Text.Replace("&#xDF;", "ß");
            LStr_Text = LStr_Text.Replace("#xDF;", "ß");

            LStr_Text = LStr_Text.Replace("&#039;", "");
            // "&amp;" is replaced before "&lt;" and "&gt;", so text such as "&amp;lt;" ends up as
            // "<" rather than "&lt;".
            LStr_Text = LStr_Text.Replace("&amp;", "&");
            LStr_Text = LStr_Text.Replace("&quot;", chr34.ToString());

            LStr_Text = LStr_Text.Replace("<br>", "");
            LStr_Text = LStr_Text.Replace("<pre style=" + chr34.ToString() + "font-size:10px;" + chr34.ToString() + ">", "");
            LStr_Text = LStr_Text.Replace("</pre>", "");
            LStr_Text = LStr_Text.Replace("&nbsp;", " ");
            LStr_Text = LStr_Text.Replace("&lt;", "<");
            LStr_Text = LStr_Text.Replace("&gt;", ">");
            LStr_Text = LStr_Text.Replace("&sect;", "§");

            LStr_Text = LStr_Text.Replace("&laquo;", "«");
            LStr_Text = LStr_Text.Replace("&raquo;", "»");

            // Tag removal is case-sensitive, so only the uppercase forms listed here are removed.
            LStr_Text = LStr_Text.Replace("<STRONG>", "");
            LStr_Text = LStr_Text.Replace("</STRONG>", "");

            LStr_Text = LStr_Text.Replace("</A>", "");
            LStr_Text = LStr_Text.Replace("<UL>", "");
            LStr_Text = LStr_Text.Replace("<LI>", "");
            LStr_Text = LStr_Text.Replace("</LI>", "");
            LStr_Text = LStr_Text.Replace("</UL>", "");

            return LStr_Text;
        }
        /// <summary>
        /// Returns the setting as text and number from the cache or the database, falling back to
        /// VorgabeWert and caching only values that are found.
        /// </summary>
        public static Helper.StringInt SettingAuslesen(string Setting_KeyID, Helper.StringInt VorgabeWert, string Setting_KeyBez, SQLDatenbank LSQLServer, bool LBoo_TimeOut_pruefen, FIMANMandant LMandant)
        {
            Helper.StringInt R = VorgabeWert;
            try
            {
                //Prüfung über die Time
                if (LBoo_TimeOut_pruefen == true)
                {
                   // The lookup only runs when LBoo_TimeOut_pruefen is true; when it is false
                   // nothing is read and the caller gets VorgabeWert back unchanged.
                   R = Werte_in_Cache_pruefen(Setting_KeyID);
                    // An empty Text marks a cache miss, so a setting whose stored value is the
                    // empty string is looked up in the database again on every call.
                    if (R.Text == "")
                    {
                        R = SettingAuslesen(Setting_KeyID, VorgabeWert, Setting_KeyBez, FIMANDatenbank.GetConnection(LSQLServer), LMandant, LSQLServer);
                        // A row that holds an empty or null value is treated like a missing row:
                        // the default is returned and nothing is cached.
                        if (R.Text == "" || R.Text == null)
                        {
                            R = VorgabeWert;
                        }
                        else
                        {
                            Werte_in_Cache_speichern(Setting_KeyID, R.Text, R.Zahl);
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORSettings_SettingAuslesen1", ex);
                throw;
            }
            return R;
        }
        /// <summary>
        /// Same as the overload above, but always performs the lookup, without the
        /// LBoo_TimeOut_pruefen switch.
        /// </summary>
        public static Helper.StringInt SettingAuslesen(string Setting_KeyID, Helper.StringInt VorgabeWert, string Setting_KeyBez, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Helper.StringInt R = VorgabeWert;
            R = SettingAuslesen(Setting_KeyID, VorgabeWert, Setting_KeyBez, FIMANDatenbank.GetConnection(LSQLServer), LMandant, LSQLServer);
            if (R.Text == "" || R.Text == null)
            {
                R = VorgabeWert;
            }
            else
            {
                Werte_in_Cache_speichern(Setting_KeyID, R.Text, R.Zahl);
            }
            return R;

        }
        /// <summary>
        /// Setting-Tabelle auslesen
        /// Wert und %Zahl aus der Tabelle lesen
        /// Wenn der Wert in der Datenbank nicht gefunden wird,
        /// dann wird der Übergebene Wert in die Tabelle geschrieben.
        /// </summary>
        /// <param name="Setting_KeyID">Setting Name der Vorgabe</param>
        /// <param name="VorgabeWert">Vorgabewert -> StringInt</param>
        /// <param name="Setting_KeyBez">Feldbeschreibung</param>
        /// <param name="LSQLServer">SQLServer-Daten</param>
        /// <returns></returns>
        public static Helper.StringInt SettingAuslesen(string Setting_KeyID, Helper.StringInt VorgabeWert, string Setting_KeyBez, System.Data.Common.DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            Helper.StringInt R = VorgabeWert;
            try
            {
                // The cache is checked first, so a row that exists only in VorgabeListe is
                // returned without any database access.
                R = Werte_in_Cache_pruefen(Setting_KeyID);
                if (R.Text == "")
                {
                    String LStr_SQL = "";
                    bool RBoo_OK = false;
                    LStr_SQL = "select Setting_KeyValue, Setting_Cachen from [Settings] where Setting_KeyID=@Setting_KeyID";
                    DbCommand Com = FIMANDatenbank.Command(LSQLServer);
                    Com.Connection = con;
                    bool conOpenedHere = false;
                    try
                    {
                        Com.CommandText = LStr_SQL;
                        FIMANDatenbank.GetTimeout(Com, LMandant);
                        Com.Parameters.Add(FIMANDatenbank.Parameter("@Setting_KeyID", System.Data.DbType.String, LSQLServer, Setting_KeyID));
                        conOpenedHere = FIMANDatenbank.conOpen(con);
                        DbDataReader myDataReader;
                        myDataReader = Com.ExecuteReader();
                        bool ok = false;
                        while (myDataReader.Read())
                        {
                            R.Text = FIMANDatenbank.StringMyDataReader(myDataReader, "Setting_KeyValue");
                            R.Zahl = FIMANDatenbank.IntMyDataReader(myDataReader, "Setting_Cachen");
                            RBoo_OK = true;
                            ok = true;
                        }
                        // The connection is closed here, before the insert below, because Add
                        // opens the connection itself and disposes it through its using block; the
                        // finally clause closes it a second time.
                        FIMANDatenbank.conClose(conOpenedHere, con);
                        // When no row exists for the key, the default value is inserted as a new
                        // row, while the method still returns the default and does not cache it.
                        if (ok == false)
                        {
                            FENROLORSettings Setting = new FENROLORSettings();
                            Setting.Setting_KeyBez = Setting_KeyBez;
                            Setting.Setting_KeyID = Setting_KeyID;
                            Setting.Setting_KeyValue = VorgabeWert.Text;
                            Setting.Setting_Cachen = VorgabeWert.Zahl;
                            Setting.Setting_Datum = DateTime.Now;
                            Setting.Add(con, LMandant, LSQLServer);
                        }

                    }
                    catch (Exception ex)
                    {
                        RBoo_OK = false;
                        FIMANLogging.WriteErrorLog("ERROR", "FENROLORSettings_SettingAuslesen1", ex);
                        throw;
                    }
                    finally
                    {
                        FIMANDatenbank.conClose(conOpenedHere, con);
                    }
                    // RBoo_OK stays false when the key was missing, so R falls back to VorgabeWert
                    // instead of any partially filled value.
                    if (RBoo_OK == false)
                    {
                        R = VorgabeWert;
                    }
                    else
                    {
                        Werte_in_Cache_speichern(Setting_KeyID, R.Text, R.Zahl);
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORSettings_SettingAuslesen2", ex);
                throw;
            }
            return R;
        }
        /// <summary>
        /// Returns the last cache entry matching the key, or an empty text with 0 when there is
        /// none.
        /// </summary>
        private static Helper.StringInt Werte_in_Cache_pruefen(string setting_KeyID)
        {

            Helper.StringInt r = new Helper.StringInt("", 0);
            try
            {
                if (VorgabeListe != null)
                {
                    foreach (FENROLORSettings Setting in VorgabeListe)
                    {
                        if (Setting.Setting_KeyID == setting_KeyID)
                        {
                            r.Text = Setting.Setting_KeyValue;
                            r.Zahl = Setting.Setting_Cachen;
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORSettings_Werte_in_Cache_pruefen", ex);
                throw;
            }
            return r;
        }
        /// <summary>
        /// Prüfung ob es den Setting_KeyID gibt
        /// </summary>
        /// <param name="Setting_KeyID"></param>
        /// <param name="LSQLServer"></param>
        /// <param name="LBoo_TimeOut_pruefen"></param>
        /// <returns></returns>
        public static bool SettingAuslesen(string Setting_KeyID, SQLDatenbank LSQLServer, bool LBoo_TimeOut_pruefen)
        {
            System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return SettingAuslesen(Setting_KeyID, con, LSQLServer);
        }
        /// <summary>
        /// Setting-Tabelle auslesen
        /// Sollte der Datensatz nicht vorhanden sein, wird der Vorgabewert übernommen
        /// Die Settings-Datensätze werden im Cache abgelegt und damit sind die Vorgaben im Speicher
        /// </summary>
        /// <param name="SettingKEYID">Setting-Parameter</param>
        /// <param name="VorgabeWert">Vorgabewert</param>
        /// <param name="LSQLServer">SQL-Datenbank-Definition</param>
        /// <returns></returns>
        private static Helper.StringInt SettingAuslesen(string SettingKEYID, Helper.StringInt VorgabeWert, System.Data.Common.DbConnection con, SQLDatenbank LSQLServer, bool LBoo_CachePruefen)
        {
            Helper.StringInt R = VorgabeWert;
            try
            {
                R = Werte_in_Cache_pruefen(SettingKEYID);
                // When LBoo_CachePruefen is false the database is always read, even if the cache
                // holds a value, and the cached value is overwritten with the database value.
                if (R.Text == "" || LBoo_CachePruefen == false)
                {
                    bool RBoo_OK = false;
                    String LStr_SQL = "";
                    LStr_SQL = "select Setting_KeyValue, Setting_Cachen from [Settings] where Setting_KeyID=@Setting_KeyID";
                    DbCommand Com = FIMANDatenbank.Command(LSQLServer);
                    Com.Connection = con;
                    bool conOpenedHere = false;
                    try
                    {
                        Com.CommandText = LStr_SQL;
                        Com.Parameters.Add(FIMANDatenbank.Parameter("@Setting_KeyID", System.Data.DbType.String, LSQLServer, SettingKEYID));
                        conOpenedHere = FIMANDatenbank.conOpen(con);
                        DbDataReader myDataReader;
                        myDataReader = Com.ExecuteReader();
                        while (myDataReader.Read())
                        {
                            R.Text = FIMANDatenbank.StringMyDataReader(myDataReader, "Setting_KeyValue");
                            R.Zahl = FIMANDatenbank.IntMyDataReader(myDataReader, "Setting_Cachen");
                            RBoo_OK = true;
                        }
                    }
                    catch (Exception)
                    {
                        RBoo_OK = false;
                        throw;
                    }
                    finally
                    {
                        FIMANDatenbank.conClose(conOpenedHere, con);
                    }
                    // Unlike the public overload, a missing key is not inserted here; the default
                    // is only returned.
                    if (RBoo_OK == false)
                    {
                        R = VorgabeWert;
                    }
                    else
                    {
                        Werte_in_Cache_speichern(SettingKEYID, R.Text, R.Zahl);
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORSettings:SettingAuslesen3", ex);
                throw;
            }
            return R;
        }
        /// <summary>
        /// Prüfung ob es den Setting_KeyID gibt
        /// </summary>
        /// <param name="SettingKEYID"></param>
        /// <param name="con"></param>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        private static bool SettingAuslesen(string SettingKEYID, System.Data.Common.DbConnection con, SQLDatenbank LSQLServer)
        {
            bool RBoo_OK = false;
            try
            {
                String LStr_SQL = "";
                LStr_SQL = "select Setting_KeyValue, Setting_Cachen from [Settings] where Setting_KeyID=@Setting_KeyID";
                DbCommand Com = FIMANDatenbank.Command(LSQLServer);
                Com.Connection = con;
                bool conOpenedHere = false;
                try
                {
                    Com.CommandText = LStr_SQL;
                    Com.Parameters.Add(FIMANDatenbank.Parameter("@Setting_KeyID", System.Data.DbType.String, LSQLServer, SettingKEYID));
                    conOpenedHere = FIMANDatenbank.conOpen(con);
                    DbDataReader myDataReader;
                    myDataReader = Com.ExecuteReader();
                    while (myDataReader.Read())
                    {
                        RBoo_OK = true;
                    }
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "FENROLORSettings_SettingAuslesen2", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(conOpenedHere, con);
                }
            }
            catch (Exception )
            {
                throw;
            }
            return RBoo_OK;
        }
        /// <summary>
        /// Prüfung ob es den Setting_KeyID gibt
        /// </summary>
        /// <param name="SettingKEYID"></param>
        /// <param name="VorgabeWert"></param>
        /// <param name="LSQLServer"></param>
        /// <param name="LBoo_CachePruefen"></param>
        /// <returns></returns>
        public static String SettingAuslesen(string SettingKEYID, string VorgabeWert, SQLDatenbank LSQLServer, bool LBoo_CachePruefen)
        {
            String R = VorgabeWert;
            try
            {
                Helper.StringInt LIn;
                LIn.Text = VorgabeWert;
                // The string default is also converted to an integer so the StringInt passed on
                // carries both forms; only Text is returned to the caller.
                LIn.Zahl = Helper.ConvertToInteger(VorgabeWert);
                R = SettingAuslesen(SettingKEYID, LIn, FIMANDatenbank.GetConnection(LSQLServer), LSQLServer, LBoo_CachePruefen).Text;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORSettings:SettingAuslesen4", ex);
                throw;
            }
            return R;
        }
        //Belegnummer lesen
        public static Int32 Get_Beleg_Nummer(string Buchungsjahr, Boolean SofortSpeichern, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Int32 intBelegNummer = 0;
            try
            {
                String BelegNummer = "NrBeleg" + Buchungsjahr;
                String BelegKey = "Beleg-Nummer";
                FENROLORSettings FSettings = new FENROLORSettings();
                FSettings.NR = 0;
                FSettings.Setting_KeyID = BelegNummer;
                FSettings.Setting_KeyBez = BelegKey;
                // The row key is "NrBeleg" plus the booking year, so each year keeps its own
                // counter; for the year "2024" the key is "NrBeleg2024".
                if (FSettings.Read(BelegNummer, LSQLServer, LMandant))
                {
                    intBelegNummer = Helper.ConvertToInteger(FSettings.Setting_KeyValue);
                }
                else
                {
                    FSettings.Setting_Datum = DateTime.Now;
                    // A new counter row is inserted with no Setting_KeyValue, so the number it
                    // converts to is what the re-read below returns.
                    bool ok = FSettings.Add(FIMANDatenbank.GetConnection(LSQLServer), LMandant, LSQLServer);
                    if (ok == false)
                    {
                        FIMANLogging.WriteErrorLog("ERROR", "Get_Beleg_Nummer:Write_FirstWert", "Die Belegnummer konnte nicht angelegt werden.");
                        throw new Exception("Get_Beleg_Nummer:Write_FirstWert");
                    }
                    // The row is read again after inserting it so that NR holds the number the
                    // database assigned; Change(LSQLServer, LMandant) only writes when NR is
                    // greater than zero and otherwise returns false, which makes the method throw.
                    FSettings.Read(BelegNummer, LSQLServer, LMandant);
                }
                // The counter is incremented after the read in both branches, so a freshly created
                // row yields 1 when its stored value converts to 0; a stored "41" returns 42.
                intBelegNummer++;
                FSettings.Setting_KeyValue = intBelegNummer.ToString();
                // Without SofortSpeichern the incremented number is returned but not written, so
                // the next call hands out the same number again until it is stored, for example
                // with Set_Beleg_Nummer.
                if (SofortSpeichern)
                {
                    FSettings.Setting_Datum = DateTime.Now;
                    bool ok = FSettings.Change(LSQLServer, LMandant);
                    if (ok == false)
                    {
                        FIMANLogging.WriteErrorLog("ERROR", "Get_Beleg_Nummer:Save_Value", "Der Wert konnte nicht geändert werden:" + BelegNummer);
                        throw new Exception("Get_Beleg_Nummer:Write_FirstWert");
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORSettings:Get_Beleg_Nummer", ex);
                throw;
            }
            return intBelegNummer;
        }
        /// <summary>
        /// Belegnummer setzen
        /// </summary>
        /// <param name="intBelegNummer">Wert der soll versendet werden</param>
        public static void Set_Beleg_Nummer(int intBelegNummer, string Buchungsjahr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            String BelegName = "NrBeleg" + Buchungsjahr;
            String BelegKey = "Beleg-Nummer";
            SettingSchreiben(BelegName, BelegKey, LSQLServer, intBelegNummer.ToString(), LMandant);
        }
    }
}
