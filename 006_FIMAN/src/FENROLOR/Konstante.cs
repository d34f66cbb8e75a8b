using System;
using System.Data.SqlClient;
using FENROLOR;
using System.Windows.Forms;

namespace FENROLOR
{
    /// <summary>
    /// Zentrale Konstantendatei soll nach und nach alle wichtigen zentralen Konstanten enthalten.
    /// </summary>
    public class Konstante
    {
        /// <summary>
        /// Programmverzeichnis
        /// </summary>
        /// <returns></returns>
        public static string BootPfad()
        {
            // BaseDirectory is the folder of the running program. QualifyPath is used to give a
            // consistent form for path concatenation.
            return Helper.QualifyPath(AppDomain.CurrentDomain.BaseDirectory);
        }

        /// <summary>
        /// Link zum SQL Compact Download
        /// </summary>
        /// <returns></returns>
        public static string Link_SQLServer_Compact()
        {
            return "https://www.microsoft.com/de-de/download/details.aspx?id=30709";
        }

        /// <summary>
        /// Link zum FENROLOR Shop
        /// </summary>
        /// <returns></returns>
        public static string Shop_Homepage()
        {
            // All Homepage links read from the INI next to the program, with the given URL as
            // fallback. A key there overrides the built-in address without a rebuild.
            return INI.Read("Homepage", "Shop_Homepage", "https://www.kursdienst.example/shop/index.php", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }

        /// <summary>
        /// Domain, wird für die Kursabrufe verwendet
        /// </summary>
        /// <returns></returns>
        public static string Domain()
        {
            return INI.Read("Homepage", "Domain", "https://www.kursdienst.example", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }
        /// <summary>
        /// Link zum FENROLOR Onlinehilfe
        /// </summary>
        /// <returns></returns>
        public static string Onlinehilfe_Link()
        {
            return INI.Read("Homepage", "Onlinehilfe", "https://www.kursdienst.example/hilfe", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }
        /// <summary>
        /// Link zum Melden von Aktienkursen in die Homepage
        /// </summary>
        /// <returns></returns>
        public static string AktienKursMelden()
        {
            return INI.Read("Homepage", "AktienKurs_anlegenDB", "https://www.kursdienst.example/aktienKurs_input.php", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }

        /// <summary>
        /// Link zum Melden von Aktiendividenden in die Homepage
        /// </summary>
        /// <returns></returns>
        public static string AktienDividendeMelden()
        {
            return INI.Read("Homepage", "AktienDividende_anlegenDB", "https://www.kursdienst.example/aktienDividende_input.php", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }

        /// <summary>
        /// Link zum Melden von verknuepfungen in die Homepage
        /// </summary>
        /// <returns></returns>
        public static string AktienVerknuepfungMelden()
        {
            return INI.Read("Homepage", "AktienVerknuepfung_anlegenDB", "https://www.kursdienst.example/aktienVerknuepfung_input.php", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }

        /// <summary>
        /// Link zum pruüfen auf updates in der Homepage
        /// </summary>
        /// <returns></returns>
        public static string UpdatePfad()
        {
            // The fallback is a relative segment, not a full URL, so callers must combine it with
            // a base such as Domain().
            return INI.Read("Homepage", "Update_Pfad", "updates", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }

        /// <summary>
        /// Link zum Melden von News in die Homepage
        /// </summary>
        /// <returns></returns>
        public static string NewsMelden()
        {
            return INI.Read("Homepage", "News_MeldenDB", "https://www.kursdienst.example/news_input.php", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }
        /// <summary>
        /// Link zum Melden von Wiki in die Homepage
        /// </summary>
        /// <returns></returns>
        public static string WikiMelden()
        {
            return INI.Read("Homepage", "Wiki_MeldenDB", "https://www.kursdienst.example/wiki_input.php", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }

        /// <summary>
        /// Link zur Abo-Seite der Homepage
        /// </summary>
        /// <returns></returns>
        public static string StandardAboLink()
        {
            return INI.Read("Homepage", "Standard_Abo", "https://www.kursdienst.example/abo.htm", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }

        /// <summary>
        /// Link zum Melden von Voten in die Homepage
        /// </summary>
        /// <returns></returns>
        public static string VotumMelden()
        {
            return INI.Read("Homepage", "Votum_MeldenDB", "https://www.kursdienst.example/votum_input.php", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }

        /// <summary>
        /// Link zum Melden von Aktien in die Homepage
        /// </summary>
        /// <returns></returns>
        public static string AktienAnlegen()
        {
            return INI.Read("Homepage", "Aktien_anlegenDB", "https://www.kursdienst.example/aktien_input.php", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }

        /// <summary>
        /// Link zum Melden von Aenderungen von  Aktien in die Homepage
        /// </summary>
        /// <returns></returns>
        public static string AktienAendern()
        {
            return INI.Read("Homepage", "Aktien_aendernDB", "https://www.kursdienst.example/aktien_editDB.php", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }

        /// <summary>
        /// Link zum Melden von Aenderungen von  Wiki in die Homepage
        /// </summary>
        /// <returns></returns>
        public static string WikiAendern()
        {
            return INI.Read("Homepage", "Wiki_aendernDB", "https://www.kursdienst.example/wiki_editDB.php", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }
        
        /// <summary>
        /// Link zum Melden von Aenderungen von  Dividenden ind er Homepage
        /// </summary>
        /// <returns></returns>
        public static string AktienDividendeAendern()
        {
            return INI.Read("Homepage", "Dividende_aendernDB", "https://www.kursdienst.example/aktienDividende_editDB.php", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }

        /// <summary>
        /// Link zum Serviceaufruf
        /// </summary>
        /// <returns></returns>
        public static string AktienKursService()
        {
            return INI.Read("Homepage", "AktienKursService", "https://www.kursdienst.example/aktienKurs_service.php", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }

        /// <summary>
        /// Link zum Serviceaufruf für Marketstack
        /// </summary>
        /// <returns></returns>
        public static string MarketstackKursService()
        {
            // The fallback uses plain http, unlike the other built-in service addresses.
            return INI.Read("Homepage", "MarketstackKursService", "http://api.marketstack.com/v1/eod", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }

        /// <summary>
        /// Link zum Serviceaufruf für Leeway
        /// </summary>
        /// <returns></returns>
        public static string LeewayKursService()
        {
            return INI.Read("Homepage", "LeewayKursService", "https://api.leeway.tech/api/v1/public/general/isin", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }

        /// <summary>
        /// Link zum Serviceaufruf
        /// </summary>
        /// <returns></returns>
        public static string DividendeService()
        {
            return INI.Read("Homepage", "DividendeService", "https://www.kursdienst.example/dividende_service.php", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }

        /// <summary>
        /// Link zum Serviceaufruf
        /// </summary>
        /// <returns></returns>
        public static string WikiService()
        {
            return INI.Read("Homepage", "WikiService", "https://www.kursdienst.example/wiki_service.php", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }

        /// <summary>
        /// Link zum Serviceaufruf
        /// </summary>
        /// <returns></returns>
        public static string AktienService()
        {
            return INI.Read("Homepage", "AktienService", "https://www.kursdienst.example/aktien_service.php", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }

        /// <summary>
        /// Link zum Serviceaufruf
        /// </summary>
        /// <returns></returns>
        public static string MaerkteService()
        {
            return INI.Read("Homepage", "MaerkteService", "https://www.kursdienst.example/maerkte_service.php", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }

        /// <summary>
        /// Link zum Serviceaufruf
        /// </summary>
        /// <returns></returns>
        public static string NewsService()
        {
            return INI.Read("Homepage", "NewsService", "https://www.kursdienst.example/news_service.php", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }

        /// <summary>
        /// Link zum Serviceaufruf
        /// </summary>
        /// <returns></returns>
        public static string KategorienService()
        {
            return INI.Read("Homepage", "KategorienService", "https://www.kursdienst.example/kategorien_service.php", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }

        /// <summary>
        /// Link zum Serviceaufruf
        /// </summary>
        /// <returns></returns>
        public static string SettingsService()
        {
            return INI.Read("Homepage", "SettingsService", "https://www.kursdienst.example/settings_service.php", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }

        /// <summary>
        /// Link zum Serviceaufruf
        /// </summary>
        /// <returns></returns>
        public static string VotumService()
        {
            return INI.Read("Homepage", "VotumService", "https://www.kursdienst.example/votum_service.php", INI.INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11);
        }

        /// <summary>
        /// Einlesen des zentralen Standardbanklink uns Browser transparent auszuführen
        /// </summary>
        /// <returns></returns>
        public static string Internet_Standard_Bank_Link()
        {
            // Read through the server/client INI profile with the global client, so the result
            // depends on FIMANMandant.GMandant being set up before the call.
            return INI.Read("Internet", "Standard_Bank", "https://www.comdirekt.de", INI.INIPROFIL.SERVER_MANDANT_1);
        }

        /// <summary>
        /// Einlesen des zentralen Standardlinks zum Nachrichtendienst
        /// </summary>
        /// <returns></returns>
        public static string Internet_Standard_Nachrichtendienst_Link()
        {
            return INI.Read("Internet", "Standard_News", "https://www.n-tv.de", INI.INIPROFIL.SERVER_MANDANT_1);
        }

        #region Mandanten

        /// <summary>
        /// Erstellt aus der Mandantennummer einen Wert zur Festlegung des Namens des INI
        /// </summary>
        /// <param name="LInt_Mandanten_NR"></param>
        /// <returns></returns>
        public static string INI_Mandant(int LInt_Mandanten_NR)
        {
            return INI_Mandant_suche(LInt_Mandanten_NR);
        }

        /// <summary>
        /// Name der INI Datei zur Mandantennummer
        /// </summary>
        /// <param name="LInt_NR"></param>
        /// <returns></returns>
        public static string INI_Mandant_suche(int LInt_NR)
        {
            // Example: client number 7 gives "FENROLOR7.INI". The Trim has no effect on the digits
            // an int produces.
            return "FENROLOR" + LInt_NR.ToString().Trim() + ".INI";
        }

        public static string Datenpfad_Mandant(string LStr_Pfad, string LStr_Mandant_Name)
        {
            // Path and name are joined directly, so LStr_Pfad must already end with a separator.
            // QualifyPath is then applied to the combined result.
            return Helper.QualifyPath(LStr_Pfad + LStr_Mandant_Name);
        }
        public static string Segment_Standard()
        {
            // Fixed label for the unassigned segment. Data stored with this text depends on it
            // staying unchanged.
            return "--ohne Zuweisung--";
        }

        #region Matriculate

        public static string configDateiOnvistaDe()
        {
            return "configOnvistaDe.txt";
        }

        #endregion



        /// <summary>
        /// Maximale Zeichenlänge des Nachrichtenfeldes je Datenbankformat
        /// </summary>
        /// <returns></returns>
        public static int MaxLaenge_Nachrichtenfeld(SQLDatenbank LSQLServer)
        {
            int LInt_return = 0;

            // Any format not listed, including an undefined value, yields 0. Callers that treat
            // the result as a maximum would then allow no text at all.
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL2005Express_1:
                 case DatenbankFormat.SQL2005Server_2:
                    LInt_return = 50000;
                    break;
                case DatenbankFormat.SQLCompact_5:
                    LInt_return = 4000;
                    break;
                case DatenbankFormat.SQLite_6:
                    LInt_return = 4000;
                    break;
            }

            return LInt_return;
        }

        #endregion

        #region Bootwerte


        /// <summary>
        /// Ermittelt den Ordner in den eigenen Dateien und legt ihn bei Bedarf an.
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        public static string Boot_EigeneDateien(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_return = "";
            string tempstr = "";
            try
            {
                // GetFolderPath returns an empty string, not an exception, when the folder is not
                // available, so the fallback below only covers thrown errors.
                tempstr = Helper.QualifyPath(Environment.GetFolderPath(Environment.SpecialFolder.Personal));
            }
            catch (Exception ex)
            {
                tempstr = Helper.QualifyPath(BootPfad());
                FIMANLogging.Add("EIGENE_DATEIEN_PFAD_ermitteln", ex.Message, Konstanten.FassadeVersion(), LSQLServer, LMandant);
            }

            // Relies on QualifyPath leaving a trailing separator. Otherwise "FENROLOR" would be
            // appended straight onto the folder name.
            tempstr += "FENROLOR";
            if (System.IO.Directory.Exists(tempstr))
            {
                LStr_return = tempstr;
            }
            else
            {
                try
                {
                    // CreateDirectory also creates missing parent folders. If it fails, the
                    // program folder is used as the document folder instead.
                    System.IO.Directory.CreateDirectory(tempstr);
                    LStr_return = tempstr;
                }
                catch (Exception ex)
                {
                    FIMANLogging.Add("EIGENE_DATEIEN_PFAD_anlegen", ex.Message, Konstanten.FassadeVersion(), LSQLServer, LMandant);
                    LStr_return = BootPfad();
                }
            }

            // Qualified again because the success path holds the folder without a trailing
            // separator, and callers append file names directly.
            LStr_return = Helper.QualifyPath(LStr_return);

            return LStr_return;
        }


        /// <summary>
        /// Same result as the logging overload, but errors are swallowed without a trace. For use
        /// where no database or client object exists yet.
        /// </summary>
        public static string Boot_EigeneDateien()
        {
            string LStr_return = "";
            string tempstr = "";
            try
            {
                tempstr = Helper.QualifyPath(Environment.GetFolderPath(Environment.SpecialFolder.Personal));
            }
            catch (Exception)
            {
                tempstr = Helper.QualifyPath(BootPfad());
            }

            tempstr += "FENROLOR";
            if (System.IO.Directory.Exists(tempstr))
            {
                LStr_return = tempstr;
            }
            else
            {
                try
                {
                    System.IO.Directory.CreateDirectory(tempstr);
                    LStr_return = tempstr;
                }
                catch (Exception)
                {
                    LStr_return = BootPfad();
                }
            }

            LStr_return = Helper.QualifyPath(LStr_return);

            return LStr_return;
        }
        #endregion

        #region Grundeinstellungen
        /// <summary>
        /// Festlegung der Parameter für die Namen ohne jede Änderung durch andere Änderungen oder INI Parameter
        /// </summary>
        /// <returns></returns>
        public static FIMANMandant ProgrammName(FIMANMandant LMandant)
        {
            LMandant.ProgrammName = "FENROLOR";
            LMandant.ProgrammVollbezeichnung = "FInanzMANager für Windows.net";
            LMandant.ProgrammNameZusatz = "Professional";
            LMandant.ProgrammNameVersionZusatz = "24";
            LMandant.ProgrammNameVersionZusatzBetaText = "";
            LMandant.ProgrammNameFTP = "FENROLOR";
            LMandant.ProgrammNameZusatzFTP = "FTP";
            return LMandant;
        }
        #endregion
    }
}
