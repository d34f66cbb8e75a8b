using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Linq;

//Klassenbibliotheken
using FIMAN;

namespace FIMANFTP
{
    public partial class VerzeichnisseVerwalten : Form
    {
        //Variablendeklarationen
        private int MInt_aendern;

        #region Konstruktor
        //Konstruktor
        public VerzeichnisseVerwalten()
        {
            // The colour and font setup runs after InitializeComponent because it works on the
            // controls that method creates.
            InitializeComponent();

            //Farben festlegen
            FarbenFestlegen();
        }
        #endregion

        #region Form-Methoden

        /// <summary>
        /// definieren der Farben
        /// </summary>
        private void FarbenFestlegen()
        {
            // Double buffering cuts flicker while the form and the list view repaint.
            DoubleBuffered = true;
            // Form.Opacity takes a fraction between 0 and 1, for example 0.9 for a slightly
            // see-through form.
            Opacity = Convert.ToDouble(FIMANFarben.Opacity_auslesen());
            FIMANFarben.HintergrundAnpassungForm(this, FormArt.Gross);
            FIMANFarben.SchriftanpassungenAlle(this, FormArt.Gross);
            FIMANFarben.ListViewAnpassung(LvVerzeichnisse, true, FormArt.Gross, false, false, FormName.Standard);
            // The 200 matches the height the designer gives ribbon1.
            FIMANFarben.RibbonAnpassung(ribbon1, false, false, 200);
            FIMANFarben.StatusleisteAnpassung(statusStrip, tssInfo, FormArt.Gross);
        }

        /// <summary>
        /// Dialog zur Filesuche öffnen
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void BtnVerzeichnis_Click(object sender, EventArgs e)
        {
            // The picker writes its result into TxtVerzeichnis and also gets LblPfad, which is
            // hidden and starts with the text c:\.
            try
            {
                //Dokument auswählen
                FIMANDokumente.Dokument_GetFilename(TxtVerzeichnis, LblPfad);
            }
            catch (Exception ex)
            {
                //Zeile Aktualisieren
                Info_Zeile("ERROR", ex.Message, "");

                //Fehler anzeigen
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFTP(), "ERROR", "Hauptmenue_UpdatePrüfung", ex, ex.Message, true, true, false);
            }

        }

        /// <summary>
        /// Daten in die Bestimmungsfelder laden
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void LvVerzeichnisse_Click(object sender, EventArgs e)
        {
            //Datensatz laden
            MInt_aendern = Helper.Get_Tag(LvVerzeichnisse);

            //Datensatz laden
            if (MInt_aendern > 0)
            {
                //Variable mit den Daten deklarieren
                FIMANFtpVerzeichnisse check;
                // A fresh object per click, so nothing from the previous record is carried over.
                check = new FIMANFtpVerzeichnisse();

                //Datensatz laden
                if (check.ReadNR(MInt_aendern, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) == true)
                {
                    // Only these three fields are shown; the record number stays in MInt_aendern.
                    TxtVerzeichnis.Text = check.Verzeichnis;
                    TxtVerzeichnisFTP.Text = check.VerzeichnisFTP;
                    TxtVerzeichnisEndung.Text = check.Endung;
                }
                else //Fehler melden
                {
                    // On a failed read the text boxes keep what they held before.
                    Info_Zeile("ERROR", "Der Datensatz " + MInt_aendern.ToString() + " kann in der Datenbank nicht gelesen werden.", "");
                }


            }

        }

        /// <summary>
        /// Beim Laden der Form Werte laden
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void VerzeichnisseVerwalten_Load(object sender, EventArgs e)
        {
            //Verzeichnisse auflisten
            Verzeichnisse_auflisten();
        }

        /// <summary>
        /// Verzeichnisse mit den entsprechenden Server auflisten
        /// </summary>
        private void Verzeichnisse_auflisten()
        {
            // Any exception is logged below and passed on to the caller's handler.
            try
            {
                //Anzeige löschen
                LvVerzeichnisse.Items.Clear();

                //Variablen deklarieren
                List<FIMANFtpVerzeichnisse> Liste = new List<FIMANFtpVerzeichnisse>();

                //Liste laden
                Liste = FIMANFtpVerzeichnisse.ReadListe(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant);


                //Prüfung nach einträgen
                if (Liste.Count > 0)
                {
                    //alle Einträge durchlaufen
                    foreach (FIMANFtpVerzeichnisse check in Liste)
                    {
                        // The sub items follow the column order Verzeichnis, Verzeichnis FTP,
                        // Endung.
                        ListViewItem item = new ListViewItem(check.Verzeichnis);    //Verzeichnis
                        item.SubItems.Add(check.VerzeichnisFTP);                    //Verzeichnis
                        item.SubItems.Add(check.Endung);                            //Verzeichnis
                        // The record number lives in the item's Tag; the click, change and delete
                        // paths read it back through Helper.Get_Tag.
                        item.Tag = check.NR;                                        //Datensatznummer

                        //Eintrag hinzufügen
                        LvVerzeichnisse.Items.Add(item);
                    }
                }
            }
            catch (Exception ex)
            {
                // Logged here because the caller only sees the message text.
                FIMANLogging.WriteErrorLog("ERROR", "VerzeichnisseVerwalten_Verzeichnisse_auflisten", ex);
                // A bare throw keeps the original stack trace for the caller.
                throw;
            }
        }

        /// <summary>
        /// Verzeichnis hinzufügen
        /// </summary>
        public void Add()
        {
            // Only the database call's result decides between success and failure; the field
            // values go to the record exactly as typed.
            try
            {
                //Deklaration des Verzeichnis
                FIMANFtpVerzeichnisse check;
                check = new FIMANFtpVerzeichnisse();

                //Daten laden
                check.Verzeichnis = TxtVerzeichnis.Text;
                check.VerzeichnisFTP = TxtVerzeichnisFTP.Text;
                // The pattern is stored as typed; the designer default is *.txt.
                check.Endung = TxtVerzeichnisEndung.Text;

                //Verzeichnis hinzufügen
                if (check.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) == true)
                {
                    //Zeile Aktualisieren
                    Info_Zeile("INFO", "Das Verzeichnis " + check.Verzeichnis + " wurde gespeichert.", "");

                    //neu erstellen der Felder
                    Neu();

                    //Auflistung der Verzeichnisse
                    Verzeichnisse_auflisten();
                }
                else //Fehler melden
                {
                    //Zeile Aktualisieren
                    Info_Zeile("FEHLER", "Das Verzeichnis " + check.Verzeichnis + " wurde nicht gespeichert.", "");
                }
            }
            catch (Exception ex)
            {
                //Zeile Aktualisieren
                Info_Zeile("ERROR", ex.Message, "");

                //Fehler anzeigen
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFTP(), "ERROR", "VerzeichnisseVerwalten_Add", ex, ex.Message, true, true, false);
            }

        }

        /// <summary>
        /// Felder neu erstellen
        /// </summary>
        public void Neu()
        {
            //Felder
            TxtVerzeichnis.Text = "";
            // TxtVerzeichnisEndung is not cleared, so the pattern stays for the next entry.
            TxtVerzeichnisFTP.Text = "";
        }

        /// <summary>
        /// Verzeichnis ändern
        /// </summary>
        public void Change()
        {
            // On success the fields are cleared and the list rebuilt. On failure both are left as
            // they are, so the input can be corrected and sent again.
            try
            {
                //Datensatz laden
                int MInt_aendern;
                // This local hides the field of the same name, so the record number comes from the
                // current list selection at the moment the button is pressed.
                MInt_aendern = Helper.Get_Tag(LvVerzeichnisse);

                //Datensatz wurde gefunden
                if (MInt_aendern > 0)
                {
                    //Deklaration des Verzeichnis
                    FIMANFtpVerzeichnisse check;
                    // The record is built from the text boxes, not from what was read on the
                    // click, so it is overwritten with whatever they show now.
                    check = new FIMANFtpVerzeichnisse();

                    //Daten laden
                    check.Verzeichnis = TxtVerzeichnis.Text;
                    // All three columns are written, so an empty text box is saved as empty.
                    check.VerzeichnisFTP = TxtVerzeichnisFTP.Text;
                    check.Endung = TxtVerzeichnisEndung.Text;

                    //Tabelle laden
                    check.NR = MInt_aendern;

                    //Verzeichnis hinzufügen
                    if (check.Change(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) == true)
                    {
                        //Zeile Aktualisieren
                        Info_Zeile("INFO", "Das Verzeichnis " + check.Verzeichnis + " wurde geändert.", "");

                        //neu erstellen der Felder
                        Neu();

                        //Auflistung der Verzeichnisse
                        Verzeichnisse_auflisten();
                    }
                    else //Fehler melden
                    {
                        //Zeile Aktualisieren
                        Info_Zeile("FEHLER", "Das Verzeichnis " + check.Verzeichnis + " wurde nicht geändert.", "");
                    }
                }
            }
            catch (Exception ex)
            {
                //Zeile Aktualisieren
                Info_Zeile("ERROR", ex.Message, "");

                //Fehler anzeigen
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFTP(), "ERROR", "VerzeichnisseVerwalten_Change", ex, ex.Message, true, true, false);
            }
        }

        /// <summary>
        /// Verzeichnis löschen
        /// </summary>
        public void Delete()
        {
            // Deleting goes by record number only; the text boxes play no part.
            try
            {
                //Datensatz laden
                int MInt_aendern;
                // This local hides the field as well, so the selection at the time of the button
                // press decides which record goes.
                MInt_aendern = Helper.Get_Tag(LvVerzeichnisse);

                //Datensatz wurde gefunden
                if (MInt_aendern > 0)
                {
                    //Deklaration des Verzeichnis
                    FIMANFtpVerzeichnisse check;
                    // Only the record number is given to Delete, so the message text uses
                    // check.Verzeichnis as this new object holds it.
                    check = new FIMANFtpVerzeichnisse();

                    //Datensatz löschen
                    if (check.Delete(MInt_aendern, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) == true)
                    {
                        //Zeile Aktualisieren
                        Info_Zeile("INFO", "Das Verzeichnis " + check.Verzeichnis + " wurde gelöscht.", "");

                        //neu erstellen der Felder
                        Neu();

                        //Auflistung der Verzeichnisse
                        Verzeichnisse_auflisten();
                    }
                    else //Fehler melden
                    {
                        //Zeile Aktualisieren
                        Info_Zeile("FEHLER", "Das Verzeichnis " + check.Verzeichnis + " wurde nicht gelöscht.", "");
                    }
                }
            }
            catch (Exception ex)
            {
                //Zeile Aktualisieren
                Info_Zeile("ERROR", ex.Message, "");

                //Fehler anzeigen
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFTP(), "ERROR", "VerzeichnisseVerwalten_Delete", ex, ex.Message, true, true, false);
            }

        }

        #endregion

        #region <<< Ribbon >>>

        /// <summary>
        /// Feld neu erstellen
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void BtnNeu_Click(object sender, EventArgs e)
        {
            //Eintrag neu erstellen
            Neu();
        }

        /// <summary>
        /// Modul Beenden
        /// </summary>
        private void Modul_beenden()
        {
            //Modul schließen
            Close();
        }

        /// <summary>
        /// Modul beenden
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void BtnModul_Click(object sender, EventArgs e)
        {
            //Modul beenden
            Modul_beenden();
        }

        /// <summary>
        /// Verzeichnis hinzufügen
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void BtnHinzufuegen_Click(object sender, EventArgs e)
        {
            //Eintrag hinzufügen
            Add();
        }

        /// <summary>
        /// Verzeichnis bearbeiten
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void BtnAendern_Click(object sender, EventArgs e)
        {
            //Ändern eines Eintrags vorbereiten
            Change();
        }

        /// <summary>
        /// Verzeichnis löschen
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void BtnLoeschen_Click(object sender, EventArgs e)
        {
            //Löschen eines Eintrags vorbereiten
            Delete();
        }

        /// <summary>
        /// Daten vom FTP-Server lesen
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void BtnVerzeichnisFTP_Click(object sender, EventArgs e)
        {
            // The server's login data comes from the database for the current client name before
            // anything is read from the server.
            try
            {
                //Variablen deklarieren
                FIMANFtpServer ftpLeseServer;
                // One server object serves both the listing and the login data handed to the
                // dialog.
                ftpLeseServer = new FIMANFtpServer();

                //Daten laden
                if (ftpLeseServer.ReadMandant(FIMANMandant.GStr_Mandant_Name, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) == true)
                {
                    //Zeile Aktualisieren
                    Info_Zeile("INFO", "Lese Verzeichnisse vom Server " + ftpLeseServer.Server + " mit dem Benutzer " + ftpLeseServer.Benutzer, "");

                    //Event initialisieren
                    ftpLeseServer.FtpProgressChanged += _ftp_FtpProgressChanged;

                    //Verzeichnisse laden
                    List<FIMANFtpContent> ftpDirectory = ftpLeseServer.GetDirectoryDetailList("");

                    //Sortieren der Liste (nach Verzeichnis oder Datei und dann nach Name)
                    ftpDirectory = ftpDirectory.OrderByDescending(p => p.IsDirectory).ThenBy(p => p.Name).ToList();

                    //Anzahl der Aktienimportverzeichnisse laden
                    List<FIMANAktienImportDatum> aktienimport = FIMANAktienImportDatum.ReadListe(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant);

                    //Prüfung auf Datensätze
                    if (ftpDirectory.Count > 0)
                    {
                        //Daten an die Dialogform übergeben
                        FIMANFtpDirectoryListe dlg = new FIMANFtpDirectoryListe();
                        // The list arrives sorted with directories first and then by name.
                        // OrderByDescending puts true before false, so a folder "b" comes before a
                        // file "a.txt".
                        dlg.DirectoryListe = ftpDirectory;
                        // The dialog receives the server, user and password together with the
                        // listing.
                        dlg.Server = ftpLeseServer.Server;
                        dlg.Benutzer = ftpLeseServer.Benutzer;
                        dlg.Kennwort = ftpLeseServer.Kennwort;

                        //Form zum auswählen anzeigen
                        dlg.ShowDialog();

                        //Wert übernehmen
                        TxtVerzeichnisFTP.Text = dlg.VerzeichnisFTP;
                        dlg.Dispose();
                    }
                    else    //Fehler anzeigen
                    {
                        //Zeile Aktualisieren
                        Info_Zeile("ERROR", "Es konnten keine Verzeichnisse vom FTP-Server geladen werden.", "");
                    }
                }
                else    //Fehler anzeigen
                {
                    //Zeile Aktualisieren
                    Info_Zeile("ERROR", "Die Daten für den Server konnten nicht geladen werden.", "");
                }
            }// try
            catch (Exception ex)
            {
                //Zeile Aktualisieren
                Info_Zeile("ERROR", ex.Message, "");

                //Fehler anzeigen
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFTP(), "ERROR", "Hauptmenue_UpdatePrüfung", ex, ex.Message, true, true, false);
            }

        }


        /// <summary>
        /// Event für die aktuelle Übertragung des FTP-Server
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void _ftp_FtpProgressChanged(object sender, FIMANFtpProgressEventArgs e)
        {
        }


        #endregion

        #region <<< Meldungsleiste >>>

        /// <summary>
        /// Zeile aktualisieren
        /// </summary>
        /// <param name="LStr_ErrorStatus">Status</param>
        /// <param name="LStr_Text1">Text1</param>
        /// <param name="LStr_Text2">Text2</param>
        private void Info_Zeile(string LStr_ErrorStatus, string LStr_Text1, string LStr_Text2 = "")
        {
            // The status text and the value for speech output are set before anything is logged,
            // so the user sees the message even if writing the log fails.
            try
            {
                //Zeile Leeren
                tssInfo.Text = LStr_Text1;

                //Text für Sprachausgabe übergeben
                FIMANParameter.GStr_HinweisTextAlt = LStr_Text1;

                //Formular neu zeichnen
                Refresh();

                //prüfen ob die Zeile geschrieben werden soll
                if ((FIMANParameter.GBoo_Info_Zeile_Log == true) && (LStr_Text1 != ""))
                {
                    //Ausgabe auf Datei
                    try
                    {
                        //Logeintrag schreiben
                        FIMANLogging.WriteInfoZeile_FTP(Konstanten.ProgrammnameFTP(), LStr_ErrorStatus, LStr_Text1, LStr_Text2);
                    }
                    catch (Exception)
                    {
                        //Bei Fehler Sprache für Ausgabe benutzen
                        Helper.Agenten_Speak(NotifyIcon1, LStr_ErrorStatus, LStr_Text1 + " " + LStr_Text2, true, true, AgentenSpeakIcons.Info);
                    }
                }

            }
            catch (Exception ex)
            {
                //Zeile Aktualisieren
                try
                {
                    tssInfo.Text = ex.Message;
                }
                catch (Exception)
                {
                    // The error is still reported below.
                }

                //Fehler anzeigen
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFTP(), "ERROR", "Info_Zeile", ex, ex.Message, true, true, false);
            }

        }
        #endregion



    }
}
