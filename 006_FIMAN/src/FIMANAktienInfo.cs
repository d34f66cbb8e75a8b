using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;

using FIMANHelper;

namespace FIMAN
{
    /// <summary>
    /// A dated note for one stock in AKTIENINFO. AKTIENFIRMA holds either the stock name or its
    /// chart number as text, and the lookups and deletes below match both forms.
    /// </summary>
    public class FIMANAktienInfo
    {
        public int Nr       { get; set; }
        public string Aktienfirma { get; set; }
        public string Info { get; set; }
        /// <summary>
        /// DATUM is a double, and lists are sorted by it newest first, so callers should store a
        /// value that grows with time.
        /// </summary>
        public double Datum { get; set; }
        public string Ersatz1 { get; set; }
        public string Ersatz2 { get; set; }
        ///liefert die FIMANAktienInfo die Liste zurück
        public static List <FIMANAktienInfo> ReadListe(string LStr_Aktienname_Info, string LStr_Aktien_Chart_Nummer, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANAktienInfo> LFIMANCutListe = new List<FIMANAktienInfo>();
            // The two spaces before or are harmless; both placeholders are bound below.
            string LStrSQL = "Select * from AKTIENINFO where AKTIENFIRMA=@Aktienname_Info  or AKTIENFIRMA=@Aktien_Chart_Nummer order by DATUM DESC";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@Aktienname_Info", DbType.String, LSQLServer, LStr_Aktienname_Info));
            ParameterListe.Add(FIMANDatenbank.Parameter("@Aktien_Chart_Nummer", DbType.String, LSQLServer, LStr_Aktien_Chart_Nummer));
            return ReadListe(LStrSQL, con, ParameterListe, LSQLServer, LMandant);
        }
        ///die SQL-Abfrage
        private static List <FIMANAktienInfo> ReadListe(string LStrSQL, DbConnection con,List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List <FIMANAktienInfo> LFIMANCutListe = new List<FIMANAktienInfo>();
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            bool ConStatus = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                foreach (DbParameter Parameter in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(Parameter.ParameterName, Parameter.DbType, LSQLServer, Parameter.Value));
                }
                ConStatus = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANAktienInfo LFIMANCut = new FIMANAktienInfo();
                    if (LFIMANCut.Auslesen(myDataReader))
                    {
                        LFIMANCutListe.Add(LFIMANCut);
                    }
                }
                return LFIMANCutListe;
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienInfo:ReadListe", e); throw;
            }
            finally
            {
                FIMANDatenbank.conClose(ConStatus, con);
            }
        }
        /// <summary>
        /// Deletes all notes of the stock, matching AKTIENFIRMA against both its trimmed name and
        /// its number as text. Doubled single quotes keep an apostrophe in the name inside the SQL
        /// literal.
        /// </summary>
        public static bool Delete(int LInt_Nr, string LStr_Aktienname, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Status = false;
            try
            {
                Status = FIMANDatenbank.Datenbank_Befehl("Delete from AKTIENINFO where AKTIENFIRMA='" + LStr_Aktienname.Trim().Replace("'", "''") + "' or AKTIENFIRMA='" + LInt_Nr.ToString() + "'", LSQLServer, LMandant);
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienInfo_delete", e); throw;
            }
            return Status;
        }
        /// <summary>
        /// Both conditions use the number, so only notes filed under the chart number are removed;
        /// notes filed under the name stay.
        /// </summary>
        public static bool Delete(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Status = false;
            try
            {
                Status = FIMANDatenbank.Datenbank_Befehl("Delete from AKTIENINFO where AKTIENFIRMA='" + LInt_Nr.ToString() + "' or AKTIENFIRMA='" + LInt_Nr.ToString() + "'", LSQLServer, LMandant);
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienInfo_delete", e); throw;
            }
            return Status;
        }
        ///Bereite die SQL-Abfrage vor
        public bool Read(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStrSQL = "select * from AKTIENINFO where NR = @Nr order by DATUM";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, LInt_Nr));
            return Read(LStrSQL, con, ParameterListe, LSQLServer, LMandant);
        }
        /// die SQL-Abfrage
        private bool Read(string LStrSQL, DbConnection con,List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Status = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            bool ConStatus = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                foreach (DbParameter Parameter in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(Parameter.ParameterName, Parameter.DbType, LSQLServer, Parameter.Value));
                }
                ConStatus = FIMANDatenbank.conOpen(con);
                // The reader is opened inside Auslesen, so the connection must already be open at
                // this point.
                Status = Auslesen(cmd);
                return Status;
            }
            catch (Exception e)
            {
                Status = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienInfo:Read", e); throw;
            }
            finally
            {
                FIMANDatenbank.conClose(ConStatus, con);
            }
        }
        ///dient zum lesen der Datenbank
        private bool Auslesen(DbCommand cmd)
        {
            bool Status = false;
            try
            {
                DbDataReader MyDataReader = cmd.ExecuteReader();

                // NR is a key, so at most one row is expected; with more, the last row read wins.
                while (MyDataReader.Read())
                {
                    // The column is read as "nr" in lower case, which works only because column
                    // lookup by name falls back to ignoring case.
                    Nr = FIMANDatenbank.IntMyDataReader(MyDataReader, "nr");
                    Datum = FIMANDatenbank.DoubleMyDataReader(MyDataReader, "DATUM");
                    Ersatz1 = FIMANDatenbank.StringMyDataReader(MyDataReader, "ERSATZ1");
                    Ersatz2 = FIMANDatenbank.StringMyDataReader(MyDataReader, "ERSATZ2");
                    Aktienfirma = FIMANDatenbank.StringMyDataReader(MyDataReader, "AKTIENFIRMA");
                    Info = FIMANDatenbank.StringMyDataReader(MyDataReader, "INFO");
                    Status = true;
                }
            }
            catch (Exception e)
            {
                Status = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienInfo:Auslesen", e); throw;
            }
            return Status;
        }
        ///Liest den aktuellen Datensatz des Readers aus
        private bool Auslesen(DbDataReader myDataReader)
        {
            bool Status = false;
            try
            {
                Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "nr");
                Datum = FIMANDatenbank.DoubleMyDataReader(myDataReader, "DATUM");
                Ersatz1 = FIMANDatenbank.StringMyDataReader(myDataReader, "ERSATZ1");
                Ersatz2 = FIMANDatenbank.StringMyDataReader(myDataReader, "ERSATZ2");
                Aktienfirma = FIMANDatenbank.StringMyDataReader(myDataReader, "AKTIENFIRMA");
                Info = FIMANDatenbank.StringMyDataReader(myDataReader, "INFO");
                Status = true;
            }
            catch (Exception e)
            {
                Status = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienInfo:Auslesen", e); throw;
            }
            return Status;
        }
        ///Change Methode
        private bool Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool Status = false;
            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AKTIENFIRMA", DbType.String, LSQLServer, Aktienfirma));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@INFO", DbType.String, LSQLServer, Info));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM", DbType.Double, LSQLServer, Datum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ERSATZ1", DbType.String, LSQLServer, Ersatz1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ERSATZ2", DbType.String, LSQLServer, Ersatz2));
                // The SQL uses @Nr and this adds @NR; the match relies on parameter names being
                // compared without regard to case.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, Nr));
                bool ConStatus = false;
                try
                {
                    ConStatus = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    Status = true;
                    return Status;
                }
                catch (Exception e)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienInfo:Change", e); throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(ConStatus, con);
                }
            }
        }
        ///eine Zeile wurde aktualisiert
        /// <returns></returns>Rückmeldung ob Erfolgreich
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "Update AKTIENINFO set ";
            LStr_SQL += "AKTIENFIRMA    = @AKTIENFIRMA,";
            LStr_SQL += "INFO           = @INFO,";
            LStr_SQL += "DATUM          = @DATUM,";
            LStr_SQL += "ERSATZ1        = @ERSATZ1,";
            LStr_SQL += "ERSATZ2        = @ERSATZ2  WHERE NR = @Nr";
            // Lengths are trimmed before the command is built, because the parameters take the
            // property values as they are at that moment.
            Pruefen(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Change(LStr_SQL, con, LMandant, LSQLServer);
        }
        /// hinzufügen der Daten
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "INSERT INTO AKTIENINFO (";
            LStr_SQL += "AKTIENFIRMA ,";
            LStr_SQL += "INFO ,";
            LStr_SQL += "DATUM ,";
            LStr_SQL += "ERSATZ1 ,";
            LStr_SQL += "ERSATZ2 )";
            LStr_SQL += "Values (@AKTIENFIRMA";
            LStr_SQL += ",@INFO";
            LStr_SQL += ",@DATUM";
            LStr_SQL += ",@ERSATZ1";
            LStr_SQL += ",@ERSATZ2)";
            Pruefen(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Add(LStr_SQL, con, LMandant, LSQLServer);
        }
        /// hinzufügen der Daten
        private bool Add(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool Status = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;
            bool ConStatus = false;
            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AKTIENFIRMA", DbType.String, LSQLServer, Aktienfirma));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@INFO", DbType.String, LSQLServer, Info));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM", DbType.Double, LSQLServer, Datum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ERSATZ1", DbType.String, LSQLServer, Ersatz1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ERSATZ2", DbType.String, LSQLServer, Ersatz2));
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                ConStatus = FIMANDatenbank.conOpen(con);
                cmd.ExecuteNonQuery();
                Status = true;
                return Status;
            }
            catch (Exception e)
            {
                Status = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienInfo:Add", e); throw;
            }
            finally
            {
                FIMANDatenbank.conClose(ConStatus, con);
            }
        }
        ///Daten prüfen und ungültige Zeichen ersetzen bzw.korrigieren
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            Aktienfirma = Help.LaengePruefung(Aktienfirma, 40);
            Info = Help.LaengePruefung(Info, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
            Ersatz1 = Help.LaengePruefung(Ersatz1, 40);
            Ersatz2 = Help.LaengePruefung(Ersatz2, 40);
        }
        /// die SQL-Abfrage
        private bool ChangeName(string LStr_SQL, string LStr_Aktienfirma, string LStr_AlterName, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool Status = false;
            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Aktienfirma", DbType.String, LSQLServer, Help.LaengePruefung(LStr_Aktienfirma, 40)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Altername", DbType.String, LSQLServer, Help.LaengePruefung(LStr_AlterName, 40)));
                bool ConStatus = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    ConStatus = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    Status = true;
                    return Status;
                }
                catch (Exception e)
                {
                    Status = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienInfo:ChangeName", e); throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(ConStatus, con);
                }
            }
        }
        ///die SQL-Abfrage
        ///bereite die Tabellennamenänderung vor
        public bool ChangeName(string LStr_Aktienfirma, string LStr_AlterName, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "UPDATE AKTIENINFO SET AKTIENFIRMA=@Aktienfirma  where AKTIENFIRMA=@Altername";
            // This trims this object's own fields, which the rename statement does not use; the
            // two names are trimmed separately in the private overload.
            Pruefen(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return ChangeName(LStr_SQL,LStr_Aktienfirma, LStr_AlterName, con, LMandant, LSQLServer);
        }
    }
}
