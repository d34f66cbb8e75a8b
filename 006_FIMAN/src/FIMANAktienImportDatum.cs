using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;

using FIMANHelper;

namespace FIMAN
{
    /// <summary>
    /// One row of AKTIEN_IMPORT_DATUM: per provider name it holds the last import marker as a
    /// number, the marker kind and the date it was recorded.
    /// </summary>
    public class FIMANAktienImportDatum
    {
        public int Nr {                 get; set; }
        public string Anbieter {        get; set; }
        public string Info {            get; set; }
        /// <summary>
        /// Holds the marker as converted by AddDatum: a plain integer for the fixed provider names,
        /// an OLE Automation date for kind 1, otherwise a parsed double.
        /// </summary>
        public double Datum {           get; set; }
        public int Art {                get; set; }
        /// <summary>
        /// For kind 1 this is the date parsed from the marker itself; for every other kind it is
        /// the local time at which the row was written.
        /// </summary>
        public DateTime Datum_Stand {   get; set; }
        /// <summary>
        /// liefert eine Liste
        /// </summary>
        /// <param name="LStr_Anbieter">Nach welchen Anbieter soll gesucht werden</param>
        /// <returns>die Werte</returns>
        public static List<FIMANAktienImportDatum> ReadAnbieter(SQLDatenbank LSQLServer, FIMANMandant LMandant, string LStr_Anbieter)
        {
            List<FIMANAktienImportDatum> Liste = new List<FIMANAktienImportDatum>();
            List<DbParameter> ParameterListe = new List<DbParameter>();
            // The value is copied into a fresh parameter later, so this object only carries name,
            // type and value.
            ParameterListe.Add(FIMANDatenbank.Parameter("@Anbieter", DbType.String, LSQLServer, LStr_Anbieter));
            return ReadListe(FIMANDatenbank.GetConnection(LSQLServer), ParameterListe, LMandant, LSQLServer);
        }
        /// <summary>
        /// Loads the row for one provider into this object. It returns false when no row matches.
        /// If nothing was loaded, Anbieter still becomes the requested name, so a following Add
        /// inserts under that name.
        /// </summary>
        public bool Read(SQLDatenbank LSQLServer, FIMANMandant LMandant, string LStr_Anbieter)
        {
            bool Status = false;
            try
            {
                List<DbParameter> ParameterListe = new List<DbParameter>();
                ParameterListe.Add(FIMANDatenbank.Parameter("@Anbieter", DbType.String, LSQLServer, LStr_Anbieter));

                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

                Status = Read(con, ParameterListe, LMandant, LStr_Anbieter, LSQLServer);

                // This check also catches null, which the inner Read does not, since that one
                // compares only against the empty string.
                if (Anbieter == null || Anbieter == "")
                {
                    if (LStr_Anbieter != "")
                    {
                        Anbieter = LStr_Anbieter;
                    }
                }
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienImportDatum_read", e);
                // The error is logged here and again in the inner Read before it is rethrown, so
                // one failure gives two log entries.
                throw;
            }
            return Status;
        }
        /// <summary>
        /// Liest die Daten ein
        /// </summary>
        /// <returns>Liste der Daten</returns>
        public static List<FIMANAktienImportDatum> ReadListe(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANAktienImportDatum> Liste = new List<FIMANAktienImportDatum>();
            List<DbParameter> ParameterListe = new List<DbParameter>();
            return ReadListe(FIMANDatenbank.GetConnection(LSQLServer), ParameterListe, LMandant, LSQLServer);
        }
        ///SQL-Abfrage und dann die Daten rausschreiben
        private bool Read(DbConnection con, List<DbParameter> ParameterListe, FIMANMandant LMandant, string LStr_Anbieter, SQLDatenbank LSQLServer)
        {
            bool Status = false;
            bool ConStatus = false;
            string SQLStr = "Select * from AKTIEN_IMPORT_DATUM where Anbieter = @Anbieter";

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            foreach (DbParameter Parameter in ParameterListe)
            {
                // The parameters are rebuilt for this command rather than reused, because a
                // DbParameter that already belongs to one command's collection cannot be added to
                // another.
                cmd.Parameters.Add(FIMANDatenbank.Parameter(Parameter.ParameterName,Parameter.DbType,LSQLServer,Parameter.Value));
            }
            cmd.Connection = con;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = SQLStr;
                // ConStatus records whether this call opened the connection, so that conClose in
                // finally only closes what was opened here.
                ConStatus = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    Status = Auslesen(cmd, myDataReader);

                }

                // Only the empty string is treated as missing here; a null Anbieter passes through
                // unchanged.
                if (Anbieter == "" && LStr_Anbieter != "")
                {
                    Anbieter = LStr_Anbieter;
                }

                return Status;
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienImportDatum_read", e); throw;
            }
            finally
            {
                FIMANDatenbank.conClose(ConStatus, con);
            }
        }
        ///SQL-Abfrage und dann die Daten rausschreiben in die Liste
        private static List<FIMANAktienImportDatum> ReadListe(DbConnection con, List<DbParameter> ParameterListe, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool ConStatus = false;
            string SQLStr = ParameterListe.Count > 0 ? "Select * from AKTIEN_IMPORT_DATUM where Anbieter = @Anbieter order by ANBIETER" : "Select * from AKTIEN_IMPORT_DATUM order by ANBIETER";
            List<FIMANAktienImportDatum> LFIMANAktienImportDatumListe = new List<FIMANAktienImportDatum>();
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            foreach (DbParameter Parameter in ParameterListe)
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter(Parameter.ParameterName, Parameter.DbType, LSQLServer, Parameter.Value));
            }
            cmd.Connection = con;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = SQLStr;
                ConStatus = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANAktienImportDatum LFIMANAktienImportDatum = new FIMANAktienImportDatum();

                    if (LFIMANAktienImportDatum.Auslesen(cmd, myDataReader))
                    {
                        // Rows with Nr 0 or below are left out, so a row the reader helper maps to
                        // a default Nr never reaches the caller.
                        if (LFIMANAktienImportDatum.Nr > 0) { LFIMANAktienImportDatumListe.Add(LFIMANAktienImportDatum); }
                    }

                
                }

                return LFIMANAktienImportDatumListe;
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienImportDatum_readListe", e); throw;
            }
            finally
            {
                FIMANDatenbank.conClose(ConStatus, con);
            }
        }
        ///Daten des aktuellen Datensatzes werden in die Eigenschaften geschrieben
        private bool Auslesen(DbCommand cmd, DbDataReader MyDataReader)
        {
            bool Status = false;
            try
            {
                Nr = FIMANDatenbank.IntMyDataReader(MyDataReader, "NR");
                Anbieter = FIMANDatenbank.StringMyDataReader(MyDataReader, "ANBIETER");
                Info = FIMANDatenbank.StringMyDataReader(MyDataReader, "INFO");
                Datum = FIMANDatenbank.DoubleMyDataReader(MyDataReader, "DATUM");
                Art = FIMANDatenbank.IntMyDataReader(MyDataReader, "Art");
                Datum_Stand = FIMANDatenbank.DatetimeMyDataReader(MyDataReader, "Datum_Stand");
                // Status can only come back true, because any failure is rethrown instead of
                // returning false.
                Status = true;
            }
            catch (Exception e)
            {
                Status = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienImportDatum_auslesen", e); throw;
            }
            return Status;
        }
        ///Daten aktualisieren
        private bool Change(int ID, DbConnection con, FIMANMandant LMandant, string LStr_letztes_ImportDatum, SQLDatenbank LSQLServer, int LInt_Art)
        {
            bool Status = false;
            // Conversion uses the Anbieter already on this object, not a value passed in, so the
            // provider must be set or loaded before Change is called.
            double ImportDatum = AddDatum(LStr_letztes_ImportDatum, Anbieter, LInt_Art);
            Art = LInt_Art;
            if (Art == 1)
            {
                // Kind 1 markers are date strings, so the same text gives both Datum_Stand and,
                // through AddDatum, the OLE date in DATUM.
                Datum_Stand = Helper.ConvertToDate(LStr_letztes_ImportDatum);
            }
            else
            {
                Datum_Stand = DateTime.Now;
            }
            if (ImportDatum > 0)
            {
                string SQLStr = "Update AKTIEN_IMPORT_DATUM set ";
                SQLStr += "ANBIETER = @ANBIETER,";
                SQLStr += "INFO = @Info,";
                SQLStr += "Art = @Art,";
                SQLStr += "Datum_Stand = @Datum_Stand,";
                // Anbieter is written again with the update, so a changed provider name on this
                // object renames the row with number ID.
                SQLStr += "DATUM = @Datum WHERE NR = @Nr";

                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = SQLStr;
                cmd.Connection = con;
                bool ConStatus = false;
                try
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANBIETER", DbType.String, LSQLServer, Anbieter));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Info", DbType.String, LSQLServer, Info));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Art", DbType.Int32, LSQLServer, Art));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Datum_Stand", DbType.DateTime, LSQLServer, Datum_Stand));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Datum", DbType.Double, LSQLServer, ImportDatum));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, ID));
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    ConStatus = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    Status = true;
                    return Status;
                }
                catch (Exception e)
                {
                    Status = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienImportDatum_change", e); throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(ConStatus, con);
                }
            }
            return Status;
        }
        ///Daten aktualisieren
        /// <returns>war es erfolgreich?</returns>
        public bool Change(int ID, SQLDatenbank LSQLServer, FIMANMandant LMandant, string LStr_letztes_ImportDatum, int LInt_Art)
        {
            // Field lengths are trimmed before the connection is built, so the UPDATE never gets
            // an Anbieter longer than 40 characters.
            Pruefen(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Change(ID, con, LMandant, LStr_letztes_ImportDatum, LSQLServer, LInt_Art);
        }
        /// <summary>
        /// Daten neu eintragen
        /// </summary>
        /// <returns>War es erfolgreich</returns>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant, string LStr_letztes_ImportDatum, int LInt_Art)
        {
            bool Status = false;
            Pruefen(LSQLServer);
            // Anbieter must not be null, because Trim would throw. A blank provider after trimming
            // inserts nothing and returns false.
            if (Anbieter.Trim() != "")
            {
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                Status = Add(con, LMandant, LStr_letztes_ImportDatum, LSQLServer, LInt_Art);
            }
            return Status;
        }
        /// <summary>
        /// Daten neu eintragen
        /// </summary>
        /// <returns>War es erfolgreich</returns>
        private bool Add(DbConnection con, FIMANMandant LMandant, string LStr_letztes_ImportDatum, SQLDatenbank LSQLServer, int LInt_Art)
        {
            Art = LInt_Art;
            if (Art == 1)
            {
                Datum_Stand = Helper.ConvertToDate(LStr_letztes_ImportDatum);
            }
            else
            {
                Datum_Stand = DateTime.Now;
            }
            bool Status = false;
            string SQLStr = "INSERT INTO AKTIEN_IMPORT_DATUM (";
            SQLStr += "ANBIETER ,";
            SQLStr += "INFO ,";
            SQLStr += "Art ,";
            SQLStr += "Datum_Stand ,";
            SQLStr += "DATUM )";
            SQLStr += "Values (@ANBIETER";
            // The placeholder names here differ in case from the parameter names added below
            // (@INFO against @Info, @DATUM against @Datum); the insert relies on the provider
            // matching names without regard to case.
            SQLStr += ",@INFO";
            SQLStr += ",@Art";
            SQLStr += ",@Datum_Stand";
            SQLStr += ",@DATUM)";

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = SQLStr;
            cmd.Connection = con;
            bool ConStatus = false;
            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANBIETER", DbType.String, LSQLServer, Anbieter));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Info", DbType.String, LSQLServer, Info));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Art", DbType.Int32, LSQLServer, Art));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Datum_Stand", DbType.DateTime, LSQLServer, Datum_Stand));
                // AddDatum runs here, inside the try, so a marker that cannot be converted is
                // logged as an add error and the connection is still closed in finally.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Datum", DbType.Double, LSQLServer, AddDatum(LStr_letztes_ImportDatum, Anbieter, LInt_Art)));
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                ConStatus = FIMANDatenbank.conOpen(con);
                cmd.ExecuteNonQuery();
                Status = true;
                return Status;
            }
            catch (Exception e)
            {
                Status = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienImportDatum_add", e); throw;
            }
            finally
            {
                FIMANDatenbank.conClose(ConStatus, con);
            }
        }
        ///Datum für das Aktien_Import_datum
        private static double AddDatum(string LStr_letztes_ImportDatum, string LStr_Anbieter, int LInt_Art)
        {
            double ImportDatum = 0;
            try
            {
                switch (LStr_Anbieter)
                {
                    case "Nachrichten":
                        {
                            // These two providers expect the marker to be a bare integer; any
                            // other text makes Convert.ToInt32 throw, which is logged and
                            // rethrown.
                            ImportDatum = Convert.ToInt32((LStr_letztes_ImportDatum));
                        }
                        break;
                    case "Termine":
                        {
                            ImportDatum = Convert.ToInt32((LStr_letztes_ImportDatum));
                        }
                        break;
                    case "NachrichtenV2":
                        {
                            // The first character is dropped and the rest must parse as an Int32.
                            // A null or empty marker throws, and a one-character marker gives an
                            // empty string, which also fails to convert.
                            ImportDatum = Convert.ToInt32(LStr_letztes_ImportDatum.Substring(1, LStr_letztes_ImportDatum.Length - 1));
                        }
                        break;
                    case "AktienStammV1":
                        {
                            ImportDatum = Convert.ToInt32(LStr_letztes_ImportDatum.Substring(1, LStr_letztes_ImportDatum.Length - 1));
                        }
                        break;
                    case "VotumV1":
                        {
                            ImportDatum = Convert.ToInt32(LStr_letztes_ImportDatum.Substring(1, LStr_letztes_ImportDatum.Length - 1));
                        }
                        break;
                    case "AktienKursV1":
                        {
                            ImportDatum = Convert.ToInt32(LStr_letztes_ImportDatum.Substring(1, LStr_letztes_ImportDatum.Length - 1));
                        }
                        break;
                    case "SettingV1":
                        {
                            ImportDatum = Convert.ToInt32(LStr_letztes_ImportDatum.Substring(1, LStr_letztes_ImportDatum.Length - 1));
                        }
                        break;
                    default :
                        {
                            switch (LInt_Art)
                            {
                                case 1:
                                    ImportDatum = (Helper.ConvertToDate(LStr_letztes_ImportDatum)).ToOADate();
                                    break;
                                case 2:
                                    // Kind 2 and any other kind are parsed the same way; kind 2 is
                                    // named only to keep it apart from the date kind 1.
                                    ImportDatum = Helper.ConvertToDouble(LStr_letztes_ImportDatum);
                                    break;
                                default:
                                    ImportDatum = Helper.ConvertToDouble(LStr_letztes_ImportDatum);
                                    break;
                            }
                        }
                        break;
                }
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienImportDatum_addDatum", e); throw;
            }
            return ImportDatum;
        }
        ///Daten prüfen und ungültige Zeichen ersetzen bzw.korrigieren
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            Anbieter = Help.LaengePruefung(Anbieter, 40);
            Info = Help.LaengePruefung(Info, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
        }
    }
}
