using System;
using System.Collections.Generic;
using System.Data.Common;
using FIMANHelper;
namespace FIMAN
{
    /// <summary>
    /// One row of the [Downloadliste] table: a download source with its link, target path, time
    /// window, weekdays and date and file format settings.
    /// </summary>
    public class FIMANAktienDownloadliste
    {
        public Int64 Nr { get; set; }
        public string BEZEICHNUNG { get; set; }
        public string DirektLink { get; set; }
        public string CurlLink { get; set; }
        public string CurlFileLink { get; set; }
        public string PFAD { get; set; }
        public DateTime LETZTES_UPDATE { get; set; }
        public string ZEIT_VON { get; set; }
        public string ZEIT_BIS { get; set; }
        public bool TAG_MO { get; set; }
        public bool TAG_DI { get; set; }
        public bool TAG_MI { get; set; }
        public bool TAG_DO { get; set; }
        public bool TAG_FR { get; set; }
        public bool TAG_SA { get; set; }
        public bool TAG_SO { get; set; }
        public int DATUMS_FORMAT { get; set; }
        public bool DATUMSETZEN { get; set; }
        public string DATEI_FORMAT { get; set; }
        public bool HTTPPost { get; set; }
        public int DatumsSpalte { get; set; }
        public int QuelleArt { get; set; }
        public bool MailFehler { get; set; }

        /// <summary>
        /// Upper bound for CurlLink in Pruefen. Every other link and path uses Laenge_Pfad.
        /// </summary>
        public const int Laenge_CurlLink = 8000;
        public const int Laenge_Pfad = 255;

        /// <summary>
        /// Takes ownership of con: the using block disposes it on every path. Returns true or
        /// throws, because a failure is logged and then rethrown.
        /// </summary>
        private bool Add(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool FBol_Geschrieben = false;

            using (con)
            {

                DbCommand command = FIMANDatenbank.Command(LSQLServer);

                command.CommandText = LStr_SQL;
                command.Connection = con;

                // Each parameter name must match a placeholder in the INSERT text built by the
                // public Add. The order of the parameters follows the column list.
                command.Parameters.Add(FIMANDatenbank.Parameter("@BEZEICHNUNG", System.Data.DbType.String, LSQLServer, BEZEICHNUNG));
                command.Parameters.Add(FIMANDatenbank.Parameter("@DirektLink", System.Data.DbType.String, LSQLServer, DirektLink));
                command.Parameters.Add(FIMANDatenbank.Parameter("@CurlLink", System.Data.DbType.String, LSQLServer, CurlLink));
                command.Parameters.Add(FIMANDatenbank.Parameter("@CurlFileLink", System.Data.DbType.String, LSQLServer, CurlFileLink));
                command.Parameters.Add(FIMANDatenbank.Parameter("@PFAD", System.Data.DbType.String, LSQLServer, PFAD));
                command.Parameters.Add(FIMANDatenbank.Parameter("@LETZTES_UPDATE", System.Data.DbType.DateTime, LSQLServer, LETZTES_UPDATE));
                command.Parameters.Add(FIMANDatenbank.Parameter("@ZEIT_VON", System.Data.DbType.String, LSQLServer, ZEIT_VON));
                command.Parameters.Add(FIMANDatenbank.Parameter("@ZEIT_BIS", System.Data.DbType.String, LSQLServer, ZEIT_BIS));
                // The bool weekday flags are sent as Int32, and Auslesen turns them back with
                // Convert.ToBoolean.
                command.Parameters.Add(FIMANDatenbank.Parameter("@TAG_MO", System.Data.DbType.Int32, LSQLServer, TAG_MO));
                command.Parameters.Add(FIMANDatenbank.Parameter("@TAG_DI", System.Data.DbType.Int32, LSQLServer, TAG_DI));
                command.Parameters.Add(FIMANDatenbank.Parameter("@TAG_MI", System.Data.DbType.Int32, LSQLServer, TAG_MI));
                command.Parameters.Add(FIMANDatenbank.Parameter("@TAG_DO", System.Data.DbType.Int32, LSQLServer, TAG_DO));
                command.Parameters.Add(FIMANDatenbank.Parameter("@TAG_FR", System.Data.DbType.Int32, LSQLServer, TAG_FR));
                command.Parameters.Add(FIMANDatenbank.Parameter("@TAG_SA", System.Data.DbType.Int32, LSQLServer, TAG_SA));
                command.Parameters.Add(FIMANDatenbank.Parameter("@TAG_SO", System.Data.DbType.Int32, LSQLServer, TAG_SO));
                command.Parameters.Add(FIMANDatenbank.Parameter("@DATUMS_FORMAT", System.Data.DbType.Int32, LSQLServer, DATUMS_FORMAT));
                command.Parameters.Add(FIMANDatenbank.Parameter("@DATUMSETZEN", System.Data.DbType.Int32, LSQLServer, DATUMSETZEN));
                command.Parameters.Add(FIMANDatenbank.Parameter("@DATEI_FORMAT", System.Data.DbType.String, LSQLServer, DATEI_FORMAT));
                command.Parameters.Add(FIMANDatenbank.Parameter("@HTTPPost", System.Data.DbType.Int32, LSQLServer, HTTPPost));
                command.Parameters.Add(FIMANDatenbank.Parameter("@MailFehler", System.Data.DbType.Int32, LSQLServer, MailFehler));
                command.Parameters.Add(FIMANDatenbank.Parameter("@DatumsSpalte", System.Data.DbType.Int32, LSQLServer, DatumsSpalte));
                command.Parameters.Add(FIMANDatenbank.Parameter("@QuelleArt", System.Data.DbType.Int32, LSQLServer, QuelleArt));


                bool Boolcon = false;

                try
                {
                    FIMANDatenbank.GetTimeout(command, LMandant);
                    Boolcon = FIMANDatenbank.conOpen(con);
                    command.ExecuteNonQuery();
                    FBol_Geschrieben = true;
                }
                catch (Exception ex)
                {
                    FBol_Geschrieben = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDownloadliste:Add", ex);
                    // Rethrows after logging, so the false set above never reaches the caller.
                    throw;
                }
                finally
                {
                    // conClose receives whether conOpen opened the connection, so that it does not
                    // act on a connection this method did not open.
                    FIMANDatenbank.conClose(Boolcon, con);
                }
            }
            return FBol_Geschrieben;
        }

        /// <summary>
        /// Inserts a new row. Nr is not written; it is neither a column nor a parameter here.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "INSERT INTO [Downloadliste] (";
            LStr_SQL += "BEZEICHNUNG,";
            LStr_SQL += "DirektLink,";
            LStr_SQL += "CurlLink,";
            LStr_SQL += "CurlFileLink,";
            LStr_SQL += "PFAD,";
            LStr_SQL += "LETZTES_UPDATE,";
            LStr_SQL += "ZEIT_VON,";
            LStr_SQL += "ZEIT_BIS,";
            LStr_SQL += "TAG_MO,";
            LStr_SQL += "TAG_DI,";
            LStr_SQL += "TAG_MI,";
            LStr_SQL += "TAG_DO,";
            LStr_SQL += "TAG_FR,";
            LStr_SQL += "TAG_SA,";
            LStr_SQL += "TAG_SO,";
            LStr_SQL += "DATUMS_FORMAT,";
            LStr_SQL += "DATUMSETZEN,";
            LStr_SQL += "DATEI_FORMAT,";
            LStr_SQL += "HTTPPost,";
            LStr_SQL += "MailFehler,";
            LStr_SQL += "DatumsSpalte,";
            // There is no space before "Values". The closing parenthesis still separates the two
            // parts of the statement.
            LStr_SQL += "QuelleArt)";
            LStr_SQL += "Values (@BEZEICHNUNG,";
            LStr_SQL += "@DirektLink,";
            LStr_SQL += "@CurlLink,";
            LStr_SQL += "@CurlFileLink,";
            LStr_SQL += "@PFAD,";
            LStr_SQL += "@LETZTES_UPDATE,";
            LStr_SQL += "@ZEIT_VON,";
            LStr_SQL += "@ZEIT_BIS,";
            LStr_SQL += "@TAG_MO,";
            LStr_SQL += "@TAG_DI,";
            LStr_SQL += "@TAG_MI,";
            LStr_SQL += "@TAG_DO,";
            LStr_SQL += "@TAG_FR,";
            LStr_SQL += "@TAG_SA,";
            LStr_SQL += "@TAG_SO,";
            LStr_SQL += "@DATUMS_FORMAT,";
            LStr_SQL += "@DATUMSETZEN,";
            LStr_SQL += "@DATEI_FORMAT,";
            LStr_SQL += "@HTTPPost,";
            LStr_SQL += "@MailFehler,";
            LStr_SQL += "@DatumsSpalte,";
            LStr_SQL += "@QuelleArt)";


            // Cuts the text fields to their column lengths before the parameters read them in the
            // private Add.
            Pruefen(LSQLServer);

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Add(LStr_SQL, con, LMandant, LSQLServer);
        }

        /// <summary>
        /// Returns true when at least one row has the given NRWeb. The row values are not loaded
        /// into any object.
        /// </summary>
        public static bool DownloadlisteAuslesen(int nrWeb, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool erg = false;

            string LSQLStr = "";


            LSQLStr = "select * from [Downloadliste] where NRWeb=@NRWeb";


            DbCommand Lcom = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            Lcom.Connection = con;

            bool LConOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(Lcom, LMandant);
                Lcom.CommandText = LSQLStr;
                Lcom.Parameters.Add(FIMANDatenbank.Parameter("@NRWeb", System.Data.DbType.Int32, LSQLServer, nrWeb));

                LConOpen = FIMANDatenbank.conOpen(con);
                DbDataReader command = Lcom.ExecuteReader();
                // Runs through all rows only to find out whether any exist. Zero rows leave the
                // result false.
                while (command.Read())
                {
                    erg = true;
                }
            }
            catch (Exception ex)
            {
                erg = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDownloadliste:DownloadlisteAuslesen", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LConOpen, con);
            }

            return erg;
        }


        /// <summary>
        /// Opens con, reads each row into a new element and closes con in finally. An empty table
        /// gives an empty list, not null.
        /// </summary>
        private static List<FIMANAktienDownloadliste> Liste(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            List<FIMANAktienDownloadliste> Lli_liste = new List<FIMANAktienDownloadliste>();

            DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);
            myCommand.Connection = con;

            bool Boolcon = false;
            try
            {
                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                myCommand.CommandText = LStr_SQL;
                Boolcon = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = myCommand.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANAktienDownloadliste Li_Element = new FIMANAktienDownloadliste();

                    // Auslesen returns true or throws, so in practice every row is added or the
                    // whole call fails.
                    if (Li_Element.Auslesen(myDataReader))
                    {
                        Lli_liste.Add(Li_Element);
                    }
                }

            }
            catch (Exception ex)
            {
                // Only the exception message is logged here, unlike the other methods, which pass
                // the whole exception.
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDownloadliste:Liste", ex.Message);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(Boolcon, con);
            }

            return Lli_liste;
        }

        /// <summary>
        /// Returns all sources, sorted by BEZEICHNUNG.
        /// </summary>
        public static List<FIMANAktienDownloadliste> Liste(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANAktienDownloadliste> Lli_list = new List<FIMANAktienDownloadliste>();
            string Lstr_SQL = "select * from [Downloadliste] order by BEZEICHNUNG";

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Liste(Lstr_SQL, con, LMandant, LSQLServer);
        }

        /// <summary>
        /// Fills this instance from the current reader row. The column names must match the table.
        /// </summary>
        private bool Auslesen(DbDataReader myDataReader)
        {
            bool erg = false;

            try
            {
                Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                BEZEICHNUNG = FIMANDatenbank.StringMyDataReader(myDataReader, "BEZEICHNUNG");
                DirektLink = FIMANDatenbank.StringMyDataReader(myDataReader, "DirektLink");
                CurlLink = FIMANDatenbank.StringMyDataReader(myDataReader, "CurlLink");
                CurlFileLink = FIMANDatenbank.StringMyDataReader(myDataReader, "CurlFileLink");
                PFAD = FIMANDatenbank.StringMyDataReader(myDataReader, "PFAD");
                LETZTES_UPDATE = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "LETZTES_UPDATE");
                ZEIT_VON = FIMANDatenbank.StringMyDataReader(myDataReader, "ZEIT_VON");
                ZEIT_BIS = FIMANDatenbank.StringMyDataReader(myDataReader, "ZEIT_BIS");
                // The flags are stored as integers: 0 gives false and any other value gives true.
                TAG_MO = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "TAG_MO"));
                TAG_DI = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "TAG_DI"));
                TAG_MI = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "TAG_MI"));
                TAG_DO = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "TAG_DO"));
                TAG_FR = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "TAG_FR"));
                TAG_SA = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "TAG_SA"));
                TAG_SO = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "TAG_SO"));
                DATUMS_FORMAT = FIMANDatenbank.IntMyDataReader(myDataReader, "DATUMS_FORMAT");
                DATUMSETZEN = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "DATUMSETZEN"));
                DATEI_FORMAT = FIMANDatenbank.StringMyDataReader(myDataReader, "DATEI_FORMAT");
                HTTPPost = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "HTTPPost"));
                MailFehler = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "MailFehler"));
                DatumsSpalte = FIMANDatenbank.IntMyDataReader(myDataReader, "DatumsSpalte");
                QuelleArt = FIMANDatenbank.IntMyDataReader(myDataReader, "QuelleArt");
                erg = true;
            }

            catch (Exception ex)
            {
                erg = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDownloadliste:Auslesen", ex.Message);
                throw;
            }
            return erg;
        }

        /// <summary>
        /// Loads the row with the given NR into this instance. For an Excel source no query runs
        /// and the result is false.
        /// </summary>
        public bool Read(Int64 LLon_ID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LSQLStr = "Select * from [Downloadliste] " +
                             "WHERE  NR      =@nr ";

            bool erg = false;

            try
            {
                if (LSQLServer.SQLDatenbankFormat != DatenbankFormat.Excel)
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    ParameterListe.Add(FIMANDatenbank.Parameter("@nr", System.Data.DbType.Int32, LSQLServer, LLon_ID));

                    erg = Read(LSQLStr, ParameterListe, con, LMandant, LSQLServer);
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDownloadliste:Read", ex);
                throw;
            }

            return erg;
        }

        /// <summary>
        /// Returns true when at least one row was read. When several rows match, the values of the
        /// last row remain.
        /// </summary>
        public bool Read(string LStr_SQL, List<DbParameter> ParameterListe, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool erg = false;
            bool Boolcon = false;

            try
            {
                DbCommand command = FIMANDatenbank.Command(LSQLServer);
                command.Connection = con;
                command.CommandText = LStr_SQL;

                FIMANDatenbank.GetTimeout(command, LMandant);

                // Builds each parameter again through FIMANDatenbank.Parameter, so that it fits
                // the provider of the new command, and keeps name, type and value.
                foreach (DbParameter cp in ParameterListe)
                {
                    command.Parameters.Add(FIMANDatenbank.Parameter(cp.ParameterName, cp.DbType, LSQLServer, cp.Value));
                }

                // The connection opens only after all parameters are in place.
                Boolcon = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = command.ExecuteReader();
                while (myDataReader.Read())
                {
                    erg = Auslesen(myDataReader);
                }
            }
            catch (Exception ex)
            {
                erg = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDownloadliste:Read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(Boolcon, con);
            }

            return erg;
        }

        /// <summary>
        /// Cuts the text fields to their column lengths. Any error is logged and rethrown.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            try
            {
                // BEZEICHNUNG and DirektLink share the 255 limit of the path column.
                BEZEICHNUNG = FIMANDatenbank.LaengenPrüfung(BEZEICHNUNG, Laenge_Pfad);
                DirektLink = FIMANDatenbank.LaengenPrüfung(DirektLink, Laenge_Pfad);
                CurlLink = FIMANDatenbank.LaengenPrüfung(CurlLink, Laenge_CurlLink);
                CurlFileLink = FIMANDatenbank.LaengenPrüfung(CurlFileLink, Laenge_Pfad);
                PFAD = FIMANDatenbank.LaengenPrüfung(PFAD, Laenge_Pfad);
                // The time window holds five characters, enough for a value such as "08:30".
                ZEIT_VON = FIMANDatenbank.LaengenPrüfung(ZEIT_VON, 5);
                ZEIT_BIS = FIMANDatenbank.LaengenPrüfung(ZEIT_BIS, 5);

                // DATEI_FORMAT is also limited to five characters.
                DATEI_FORMAT = FIMANDatenbank.LaengenPrüfung(DATEI_FORMAT, 5);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDownloadliste:Pruefen", ex);
                throw;
            }
        }

        private bool Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool FBol_Change = false;

            using (con)
            {

                DbCommand command = FIMANDatenbank.Command(LSQLServer);

                command.CommandText = LStr_SQL;
                command.Connection = con;

                command.Parameters.Add(FIMANDatenbank.Parameter("@BEZEICHNUNG", System.Data.DbType.String, LSQLServer, BEZEICHNUNG));
                command.Parameters.Add(FIMANDatenbank.Parameter("@DirektLink", System.Data.DbType.String, LSQLServer, DirektLink));
                command.Parameters.Add(FIMANDatenbank.Parameter("@CurlLink", System.Data.DbType.String, LSQLServer, CurlLink));
                command.Parameters.Add(FIMANDatenbank.Parameter("@CurlFileLink", System.Data.DbType.String, LSQLServer, CurlFileLink));
                command.Parameters.Add(FIMANDatenbank.Parameter("@PFAD", System.Data.DbType.String, LSQLServer, PFAD));
                command.Parameters.Add(FIMANDatenbank.Parameter("@LETZTES_UPDATE", System.Data.DbType.DateTime, LSQLServer, LETZTES_UPDATE));
                command.Parameters.Add(FIMANDatenbank.Parameter("@ZEIT_VON", System.Data.DbType.String, LSQLServer, ZEIT_VON));
                command.Parameters.Add(FIMANDatenbank.Parameter("@ZEIT_BIS", System.Data.DbType.String, LSQLServer, ZEIT_BIS));
                command.Parameters.Add(FIMANDatenbank.Parameter("@TAG_MO", System.Data.DbType.Int32, LSQLServer, TAG_MO));
                command.Parameters.Add(FIMANDatenbank.Parameter("@TAG_DI", System.Data.DbType.Int32, LSQLServer, TAG_DI));
                command.Parameters.Add(FIMANDatenbank.Parameter("@TAG_MI", System.Data.DbType.Int32, LSQLServer, TAG_MI));
                command.Parameters.Add(FIMANDatenbank.Parameter("@TAG_DO", System.Data.DbType.Int32, LSQLServer, TAG_DO));
                command.Parameters.Add(FIMANDatenbank.Parameter("@TAG_FR", System.Data.DbType.Int32, LSQLServer, TAG_FR));
                command.Parameters.Add(FIMANDatenbank.Parameter("@TAG_SA", System.Data.DbType.Int32, LSQLServer, TAG_SA));
                command.Parameters.Add(FIMANDatenbank.Parameter("@TAG_SO", System.Data.DbType.Int32, LSQLServer, TAG_SO));
                command.Parameters.Add(FIMANDatenbank.Parameter("@DATUMS_FORMAT", System.Data.DbType.Int32, LSQLServer, DATUMS_FORMAT));
                command.Parameters.Add(FIMANDatenbank.Parameter("@DATUMSETZEN", System.Data.DbType.Int32, LSQLServer, DATUMSETZEN));
                command.Parameters.Add(FIMANDatenbank.Parameter("@DATEI_FORMAT", System.Data.DbType.String, LSQLServer, DATEI_FORMAT));
                command.Parameters.Add(FIMANDatenbank.Parameter("@HTTPPost", System.Data.DbType.Int32, LSQLServer, HTTPPost));
                command.Parameters.Add(FIMANDatenbank.Parameter("@MailFehler", System.Data.DbType.Int32, LSQLServer, MailFehler));
                command.Parameters.Add(FIMANDatenbank.Parameter("@DatumsSpalte", System.Data.DbType.Int32, LSQLServer, DatumsSpalte));
                command.Parameters.Add(FIMANDatenbank.Parameter("@QuelleArt", System.Data.DbType.Int32, LSQLServer, QuelleArt));
                command.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, Nr));

                bool Boolcon = false;

                try
                {
                    FIMANDatenbank.GetTimeout(command, LMandant);
                    Boolcon = FIMANDatenbank.conOpen(con);
                    command.ExecuteNonQuery();
                    FBol_Change = true;
                }
                catch (Exception ex)
                {
                    FBol_Change = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDownloadliste:Change", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(Boolcon, con);
                }
            }
            return FBol_Change;
        }

        /// <summary>
        /// Sets only LETZTES_UPDATE for the row Nr. It takes ownership of con and disposes it.
        /// </summary>
        private bool ChangeLetztesUpdate(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool FBol_Change = false;

            using (con)
            {

                DbCommand command = FIMANDatenbank.Command(LSQLServer);

                command.CommandText = LStr_SQL;
                command.Connection = con;
              
                command.Parameters.Add(FIMANDatenbank.Parameter("@LETZTES_UPDATE", System.Data.DbType.DateTime, LSQLServer, LETZTES_UPDATE));
                command.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, Nr));

                bool Boolcon = false;

                try
                {
                    FIMANDatenbank.GetTimeout(command, LMandant);
                    Boolcon = FIMANDatenbank.conOpen(con);
                    command.ExecuteNonQuery();
                    FBol_Change = true;
                }
                catch (Exception ex)
                {
                    FBol_Change = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDownloadliste:Change", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(Boolcon, con);
                }
            }
            return FBol_Change;
        }


        /// <summary>
        /// Overwrites every column of row Nr. When Nr is 0 or less, no connection is opened and the
        /// result is false.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = " Update [Downloadliste] set ";
            LStr_SQL += "BEZEICHNUNG    = @BEZEICHNUNG,";
            LStr_SQL += "DirektLink     = @DirektLink,";
            LStr_SQL += "CurlLink       = @CurlLink,";
            LStr_SQL += "CurlFileLink   = @CurlFileLink,";
            LStr_SQL += "PFAD           = @PFAD,";
            LStr_SQL += "LETZTES_UPDATE = @LETZTES_UPDATE,";
            LStr_SQL += "ZEIT_VON       = @ZEIT_VON,";
            LStr_SQL += "ZEIT_BIS       = @ZEIT_BIS,";
            LStr_SQL += "TAG_MO         = @TAG_MO,";
            LStr_SQL += "TAG_DI         = @TAG_DI,";
            LStr_SQL += "TAG_MI         = @TAG_MI,";
            LStr_SQL += "TAG_DO         = @TAG_DO,";
            LStr_SQL += "TAG_FR         = @TAG_FR,";
            LStr_SQL += "TAG_SA         = @TAG_SA,";
            LStr_SQL += "TAG_SO         = @TAG_SO,";
            LStr_SQL += "DATUMS_FORMAT  = @DATUMS_FORMAT,";
            LStr_SQL += "DATUMSETZEN    = @DATUMSETZEN,";
            LStr_SQL += "DATEI_FORMAT   = @DATEI_FORMAT,";
            LStr_SQL += "HTTPPost       = @HTTPPost,";
            LStr_SQL += "MailFehler     = @MailFehler,";
            LStr_SQL += "DatumsSpalte   = @DatumsSpalte,";
            LStr_SQL += "QuelleArt      = @QuelleArt ";
            LStr_SQL += "WHERE NR       = @Nr ";

            bool erg = false;
            // Cuts the text fields before the check on Nr, so this instance is changed even when
            // no update runs.
            Pruefen(LSQLServer);

            if (Nr > 0)
            {
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

                erg = Change(LStr_SQL, con, LMandant,LSQLServer);
            }
            return erg;
        }

        /// <summary>
        /// Updates only the timestamp. Pruefen still cuts the text fields of this instance,
        /// although they are not written.
        /// </summary>
        public bool ChangeLetztesUpdate(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = " Update [Downloadliste] set ";            
            LStr_SQL += "LETZTES_UPDATE = @LETZTES_UPDATE ";
            LStr_SQL += "WHERE NR       = @Nr ";

            bool erg = false;
            Pruefen(LSQLServer);

            // When Nr is 0 or less, the result is false and the database is not touched.
            if (Nr > 0)
            {
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

                erg = ChangeLetztesUpdate(LStr_SQL, con, LMandant, LSQLServer);
            }
            return erg;
        }

        /// <summary>
        /// Deletes the row with the given NR and returns the result of Datenbank_Befehl. Errors are
        /// logged and rethrown.
        /// </summary>
        public static bool Delete(Int64 LLon_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool FBol_Delete = false;
            try
            {
                // The number is put straight into the SQL text. As an Int64 it always turns into
                // digits, with a minus sign for negative values.
                FBol_Delete = FIMANDatenbank.Datenbank_Befehl("Delete from [Downloadliste] where NR=" + LLon_Nr.ToString(), LSQLServer, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDownloadliste:Delete", ex);
                throw;
            }

            return FBol_Delete;
        }
    }
}
