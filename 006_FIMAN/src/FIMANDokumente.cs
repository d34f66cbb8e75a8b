using System;
using System.Data;
using System.Data.Common;
using System.Windows.Forms;
using System.IO;
using System.Collections.Generic;

namespace FIMAN
{
    /// <summary>
    /// One record of the DOKUMENTE table. The instance methods use its own properties as the values
    /// to write or as the target to fill when reading. The static helpers build new instances or
    /// fill Windows Forms fields from a chosen file.
    /// </summary>
    public class FIMANDokumente
    {
        public long NR { get; set; }              // Sequenz
        public long DBNR { get; set; }            // ID an die Dokumente gespielt werden wie z.B. FIMANPersonalstamm.Fodos
        public string Titel { get; set; }         // Titel
        public string Beschreibung { get; set; }  // Beschreibung
        public string Link { get; set; }          // Vollsändiger Link zum Dokument
        public int Quelle { get; set; }           // Quellkennung
        public int Dokumentenart { get; set; }    // Autonummernliste mit FIMANHR_DokumenteArt
        public DateTime Datum { get; set; }       // Datum der letzten änderung
        public string Dateiname { get; set; }     // Dateiname z.B. text.doc


        /// <summary>
        /// Maximum lengths that Pruefen applies to the text fields before Add or Change writes
        /// them.
        /// </summary>
        public const int Laenge_Titel = 100;
        public const int Laenge_Beschreibung = 255;
        public const int Laenge_Link = 255;
        public const int Laenge_Dateiname = 255;

        #region Datenbank

        #region ADD

        /// <summary>
        /// Neues Dokument den Dokumenten zuweisen
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            String LStr_SQL = "INSERT INTO [DOKUMENTE] (";
            LStr_SQL += "Titel          ,";
            LStr_SQL += "DBNR           ,";
            LStr_SQL += "Beschreibung   ,";
            LStr_SQL += "Link           ,";
            LStr_SQL += "Dateiname      ,";
            LStr_SQL += "Quelle         ,";
            LStr_SQL += "Dokumentenart  ,";
            LStr_SQL += "Datum )";
            LStr_SQL += "Values (@Titel ";
            LStr_SQL += ",@DBNR         ";
            LStr_SQL += ",@Beschreibung ";
            LStr_SQL += ",@Link         ";
            LStr_SQL += ",@Dateiname    ";
            LStr_SQL += ",@Quelle       ";
            LStr_SQL += ",@Dokumentenart";
            LStr_SQL += ",@Datum       )";
            // Pruefen runs before the parameters are built, so the shortened values are the ones
            // sent. It changes this object's own properties, so the caller also sees the shortened
            // text afterwards.
            Pruefen(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            // A new connection is fetched on every call, and the private overload closes it in its
            // finally block.
            return Add(LStr_SQL, con, LSQLServer, LMandant);

        }

        /// <summary>
        /// Neues Dokument den Dokumenten zuweisen
        /// </summary>
        private bool Add(string LStr_SQL, DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {


            bool blnReturn = false;

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;

            // LBoo_Open stays false when conOpen throws, and that value is passed to conClose in
            // the finally block.
            bool LBoo_Open = false;
            try
            {

                //Command mit Parameter versehen
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Titel", System.Data.DbType.String, LSQLServer, Titel));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DBNR", System.Data.DbType.Int64, LSQLServer, DBNR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Beschreibung", System.Data.DbType.String, LSQLServer, Beschreibung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Link", System.Data.DbType.String, LSQLServer, Link));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Dateiname", System.Data.DbType.String, LSQLServer, Dateiname));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Quelle", System.Data.DbType.Int32, LSQLServer, Quelle));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Dokumentenart", System.Data.DbType.Int32, LSQLServer, Dokumentenart));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Datum", System.Data.DbType.DateTime, LSQLServer, Datum));

                FIMANDatenbank.GetTimeout(cmd, LMandant);
                LBoo_Open = FIMANDatenbank.conOpen(con);

                //Ausführen
                cmd.ExecuteNonQuery();

                //Zurückgabewert setzen
                blnReturn = true;

            }
            catch (System.Exception ex)
            {
                //Zurückgabewert setzen
                blnReturn = false;

                // The error is logged and then rethrown. This method therefore either returns true
                // or throws, and false never reaches the caller.
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDokumente_add", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBoo_Open, con);
            }

            // Reached only when ExecuteNonQuery succeeded, so the value here is always true.
            return blnReturn;

        }
        #endregion

        /// <summary>
        /// Prüft die Längen der einzelnen Felder
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            // Dokument auf Ordnungsmäßigkeit prüfen und ggf die Länge ändern

            Titel = Help.LaengePruefung(Titel, FIMANDokumente.Laenge_Titel);
            // Each text field is passed through Help.LaengePruefung with its matching Laenge_
            // constant.
            Beschreibung = Help.LaengePruefung(Beschreibung, FIMANDokumente.Laenge_Beschreibung);
            Link = Help.LaengePruefung(Link, FIMANDokumente.Laenge_Link);
            Dateiname = Help.LaengePruefung(Dateiname, FIMANDokumente.Laenge_Dateiname);
        }

        /// <summary>
        /// Die Klasse auffüllen
        /// </summary>
        private bool Auslesen(DbDataReader myDataReader)
        {

            // Fills this object from the reader's current row. The caller must already have called
            // Read; this method does not move the reader.
            bool blnReturn = false;
            try
            {
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "Nr");
                Titel = FIMANDatenbank.StringMyDataReader(myDataReader, "Titel");
                DBNR = FIMANDatenbank.IntMyDataReader(myDataReader, "DBNR");
                Beschreibung = FIMANDatenbank.StringMyDataReader(myDataReader, "Beschreibung");
                Link = FIMANDatenbank.StringMyDataReader(myDataReader, "Link");
                Dateiname = FIMANDatenbank.StringMyDataReader(myDataReader, "Dateiname");
                Quelle = FIMANDatenbank.IntMyDataReader(myDataReader, "Quelle");
                Dokumentenart = FIMANDatenbank.IntMyDataReader(myDataReader, "Dokumentenart");
                Datum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Datum");

                blnReturn = true;

            }
            catch (System.Exception ex)
            {
                blnReturn = false;

                FIMANLogging.WriteErrorLog("ERROR", "FIMANDokumente_Auslesen", ex);
                // The exception is rethrown, so a true result is the only value a caller receives.
                throw;
            }

            return blnReturn;
        }

        /// <summary>
        /// Die Klasse auffüllen
        /// </summary>
        private bool Auslesen(DbCommand cmd)
        {

            // Stays false when the query returns no rows. In that case no property is touched and
            // the object keeps its earlier values.
            bool blnReturn = false;
            try
            {

                using (DbDataReader myDataReader = cmd.ExecuteReader())
                // Every row overwrites the same properties, so with several rows the last one
                // wins. ReadDBNR limits the result to one row with TOP 1; ReadNR relies on NR
                // matching at most one row.
                while (myDataReader.Read())
                {
                    NR = FIMANDatenbank.IntMyDataReader(myDataReader, "Nr");
                    Titel = FIMANDatenbank.StringMyDataReader(myDataReader, "Titel");
                    DBNR = FIMANDatenbank.IntMyDataReader(myDataReader, "DBNR");
                    Beschreibung = FIMANDatenbank.StringMyDataReader(myDataReader, "Beschreibung");
                    Link = FIMANDatenbank.StringMyDataReader(myDataReader, "Link");
                    Dateiname = FIMANDatenbank.StringMyDataReader(myDataReader, "Dateiname");
                    Quelle = FIMANDatenbank.IntMyDataReader(myDataReader, "Quelle");
                    Dokumentenart = FIMANDatenbank.IntMyDataReader(myDataReader, "Dokumentenart");
                    Datum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Datum");

                    blnReturn = true;

                }



            }
            catch (System.Exception ex)
            {
                blnReturn = false;

                FIMANLogging.WriteErrorLog("ERROR", "FIMANDokumente_auslesen", ex);
                throw;
            }

            return blnReturn;
        }

        #region Change

        /// <summary>
        /// Dokument mit der NR ändern
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "Update [DOKUMENTE] set Titel = @Titel, ";
            LStr_SQL += "DBNR           = @DBNR             , ";
            LStr_SQL += "Beschreibung   = @Beschreibung     , ";
            LStr_SQL += "Link           = @Link             , ";
            LStr_SQL += "Dateiname      = @Dateiname        , ";
            LStr_SQL += "Quelle         = @Quelle           , ";
            LStr_SQL += "Dokumentenart  = @Dokumentenart    , ";
            LStr_SQL += "Datum          = @Datum              ";
            // Only the row whose NR equals this object's NR is updated. If NR matches no row, the
            // statement still succeeds and the method returns true.
            LStr_SQL += "WHERE NR = @NR";

            // The lengths are shortened here as in Add, so Change also changes the properties of
            // this object.
            Pruefen(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Change(LStr_SQL, con, LSQLServer, LMandant);

        }

        /// <summary>
        /// Dokument mit der NR ändern
        /// </summary>
        private bool Change(string LStr_SQL, DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            bool blnReturn = false;
            // The using block disposes the connection when the update ends, whether it succeeds or
            // throws. The connection passed in cannot be used again afterwards.
            using (con)
            {

                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Titel", System.Data.DbType.String, LSQLServer, Titel));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DBNR", System.Data.DbType.Int64, LSQLServer, DBNR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Beschreibung", System.Data.DbType.String, LSQLServer, Beschreibung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Link", System.Data.DbType.String, LSQLServer, Link));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Dateiname", System.Data.DbType.String, LSQLServer, Dateiname));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Quelle", System.Data.DbType.Int32, LSQLServer, Quelle));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Dokumentenart", System.Data.DbType.Int32, LSQLServer, Dokumentenart));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Datum", System.Data.DbType.DateTime, LSQLServer, Datum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, NR));

                bool LBoo_Open = false;
                try
                {

                    //Datenbank öffnen
                    LBoo_Open = FIMANDatenbank.conOpen(con);

                    //Ausführen
                    cmd.ExecuteNonQuery();

                    //Zurückgabewert setzen
                    blnReturn = true;


                }
                catch (System.Exception ex)
                {
                    //Zurückgabewert setzen
                    blnReturn = false;

                    FIMANLogging.WriteErrorLog("ERROR", "FIMANDokumente_change", ex);
                    // The exception is rethrown after logging, so true is the only value returned.
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(LBoo_Open, con);
                }
            }


            return blnReturn;
        }
        #endregion

        /// <summary>
        /// Ein Dokument mit der entsprechenden Nr löschen
        /// </summary>
        /// <param name="LInt_Nr">NR des Dokument</param>
        /// <returns>True, wenn Datensatz gelöscht</returns>
        public bool Delete(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            bool blnReturn = false;
            try
            {

                // LInt_Nr is an int, so ToString yields only digits and an optional minus sign in
                // the statement text. The result is whatever Datenbank_Befehl reports.
                blnReturn = FIMANDatenbank.Datenbank_Befehl("Delete From [DOKUMENTE] WHERE NR = " + LInt_Nr.ToString(), LSQLServer, LMandant);

            }
            catch (System.Exception ex)
            {
                blnReturn = false;

                FIMANLogging.WriteErrorLog("ERROR", "FIMANDokumente_delete", ex);
                // Errors are logged and rethrown instead of being turned into a false result.
                throw;
            }

            return blnReturn;

        }

        #region read

        /// <summary>
        /// Dokument mit der angegebenen NR_DB einlesen
        /// </summary>
        /// <param name="LInt_Nr">Die Nr des Datensatzes</param>
        /// <param name="LInt_Quelle">Der Schlüssel aller Dokumente, die zu einem bestimmten Hierarchie-Knoten gehören</param>
        public bool ReadDBNR(int LInt_Nr, int LInt_Quelle, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // TOP 1 makes sure that Auslesen sees at most one row even when several documents
            // share the same DBNR and Quelle.
            string LStrSQL = "Select TOP 1 * from [DOKUMENTE] where DBNR= @DBNR and Quelle=@Quelle";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@DBNR", System.Data.DbType.Int32, LSQLServer, LInt_Nr));
            ParameterListe.Add(FIMANDatenbank.Parameter("@Quelle", System.Data.DbType.Int32, LSQLServer, LInt_Quelle));

            // Returns true only when a row was found and copied into this object. Otherwise the
            // properties stay as they were.
            return Read(LStrSQL, con, ParameterListe, LSQLServer, LMandant);

        }

        /// <summary>
        /// Dokument mit der angegebenen NR einlesen
        /// </summary>
        /// <param name="LInt_Nr">Die Nr des Datensatzes</param>
        public bool ReadNR(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStrSQL = "Select * from [DOKUMENTE] where NR= @NR";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, LInt_Nr));

            return Read(LStrSQL, con, ParameterListe, LSQLServer, LMandant);

        }

        /// <summary>
        /// Shared by ReadDBNR and ReadNR. It opens the connection, runs the query and fills this
        /// object through Auslesen.
        /// </summary>
        private bool Read(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool blnReturn = false;

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;

            bool LBoo_Open = false;
            try
            {
                //TimeOut 
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                cmd.CommandText = LStrSQL;

                // Each parameter is built anew from its name, type and value, so the objects in
                // ParameterListe are not added to the command themselves.
                foreach (DbParameter para in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(para.ParameterName, para.DbType, LSQLServer, para.Value));
                }


                LBoo_Open = FIMANDatenbank.conOpen(con);

                // The result of Auslesen is passed straight on: true only when at least one row
                // was read.
                blnReturn = Auslesen(cmd);

            }
            catch (System.Exception ex)
            {
                blnReturn = false;

                FIMANLogging.WriteErrorLog("ERROR", "FIMANDokumente_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBoo_Open, con);
                cmd.Dispose();
            }


            return blnReturn;
        }

        /// <summary>
        /// Prüfen, ob Dokumente vorhanden sind und auslesen
        /// </summary>
        /// <param name="LInt_JoID">DB_Nr</param>
        /// <param name="LInt_Quelle">Quelle</param>
        public static FIMANDokumente Dokumente_vorhanden(int LInt_JoID, int LInt_Quelle, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // The text fields start as empty strings so that callers get non-null text even when
            // nothing is read.
            FIMANDokumente Dokumente = new FIMANDokumente();
            Dokumente.Titel = "";
            Dokumente.Link = "";
            Dokumente.Dateiname = "";
            try
            {
                // For an id of zero or below no query runs, and the empty object is returned.
                if (LInt_JoID > 0)
                {
                    // When no row exists this is logged, not thrown. The returned object still has
                    // the empty defaults and the other properties at their type defaults, for
                    // example NR = 0.
                    if (!Dokumente.ReadDBNR(LInt_JoID, LInt_Quelle, LSQLServer, LMandant))
                    {

                        FIMANLogging.Add("Dokumente", "Das Dokument für " + LInt_JoID.ToString() + " konnte nicht gelesen werden.",
                                Konstanten.FassadeVersion(), LSQLServer, LMandant);
                    }
                }

            }
            catch (System.Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDokumente_Dokumente_vorhanden", ex);
                throw;
            }

            // Never returns null. Callers can tell a found document from a missing one only by the
            // contents of the object.
            return Dokumente;
        }

        #region Readlisten

        /// <summary>
        /// Alle Datensätze zu einer DBNR lesen
        /// </summary>
        public static List<FIMANDokumente> ReadListe(int LInt_DBNr, int LInt_Quelle, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            // Sorted by title in descending order, for example "Zeugnis" before "Arbeitsvertrag".
            string LStrSQL = "Select * from [Dokumente] where DBNR = @DBNR and Quelle=@Quelle order by Titel DESC";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@DBNR", System.Data.DbType.Int32, LSQLServer, LInt_DBNr));
            ParameterListe.Add(FIMANDatenbank.Parameter("@Quelle", System.Data.DbType.Int32, LSQLServer, LInt_Quelle));
            return ReadListe(LStrSQL, con, ParameterListe, LSQLServer, LMandant);

        }

        private static List<FIMANDokumente> ReadListe(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Returns an empty list, not null, when no documents match.
            List<FIMANDokumente> Liste = new List<FIMANDokumente>();

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;

            bool LBoo_Open = false;
            try
            {
                //TimeOut 
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                cmd.CommandText = LStrSQL;

                foreach (DbParameter para in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(para.ParameterName, para.DbType, LSQLServer, para.Value));
                }

                LBoo_Open = FIMANDatenbank.conOpen(con);

                using (DbDataReader myDataReader = cmd.ExecuteReader())
                while (myDataReader.Read())
                {
                    // Each row gets its own new instance, so the list entries share no state.
                    FIMANDokumente satz = new FIMANDokumente();
                    // Auslesen rethrows on failure, so any row that reaches this point is added
                    // and a failing row stops the whole read.
                    if (satz.Auslesen(myDataReader))
                    {
                        Liste.Add(satz);

                    }

                }

            }
            catch (System.Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANDokumente_Readliste", ex);
                throw;
            }
            finally
            {
                // The connection is closed on both success and failure. The data reader is used
                // only inside the try block.
                FIMANDatenbank.conClose(LBoo_Open, con);
                cmd.Dispose();
            }


            return Liste;
        }
        #endregion
        #endregion

        /// <summary>
        /// Auf einem Textfeld soll ein Dokumentnamen übernommen werden.
        /// </summary>
        public static void Dokument_GetFilename(TextBox TxtLink, TextBox TxtTitel, Label LblPfad)
        {

            //Dokument anzeigen
            string dateiname = Helper.Get_Dateinamen(LblPfad.Text);
            // The link field receives the full value returned by Helper.Get_Dateinamen, which is
            // given the current text of LblPfad.
            TxtLink.Text = dateiname;
            // LblPfad then holds the directory part of that value, and it is passed to
            // Get_Dateinamen again on the next call.
            LblPfad.Text = Path.GetDirectoryName(dateiname);

            // A title the user has already typed is kept. Only an empty title is filled with the
            // file name including its extension, for example "text.doc".
            if (TxtTitel.Text == "")
            {
                TxtTitel.Text = Path.GetFileName(dateiname);
            }
        }

        /// <summary>
        /// Auf einem Textfeld soll ein Dokumentnamen übernommen werden.
        /// Titel wird nicht veränder, oder den Pfad
        /// </summary>
        public static void Dokument_GetFilename(TextBox TxtLink, Label LblPfad)
        {

            //Dokument anzeigen
            string dateiname = Helper.Get_Dateinamen(LblPfad.Text);
            // The label and the title are left unchanged here. Only the link field is set.
            TxtLink.Text = dateiname;

        }

        /// <summary>
        /// Titel und Beschreibung auf leer setzen
        /// </summary>
        public static void Dokumente_leeren(TextBox TxtTitel, TextBox TxtBeschreibung, TextBox TxtLink)
        {

            // Only the title and description fields are cleared.
            TxtTitel.Text = "";
            TxtBeschreibung.Text = "";

        }


        #endregion
    }
}
