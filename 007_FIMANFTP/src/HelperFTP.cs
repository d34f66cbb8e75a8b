using System;
using FIMAN;

namespace FIMANFTP {
  public class HelperFTP {

    public static void Info_Box(string Message, string Caption) {
      System.Windows.Forms.MessageBoxButtons Buttons = System.Windows.Forms.MessageBoxButtons.OK;
      System.Windows.Forms.MessageBox.Show(Message, Caption, Buttons);
    }

    public static string Befehl = "";

    public static bool Datenpfad_ermitteln(string LStr_Com, bool LBoo_Suchen, System.Windows.Forms.ListBox lbFehler, System.Windows.Forms.NotifyIcon NotifyIcon1) {
      string Jahr = "";
      int i;
      bool Con = false;

      try {
        // Cleared first, so if anything below throws, the booking-year path stays empty instead of
        // keeping the previous client's value.
        FIMANParameter.GStr_Datenpfad_Buchungsjahr = "";

        // Expects "path,name,year". Any other shape leaves the client globals unchanged, uses an
        // empty year and returns false.
        if (LStr_Com != null && LStr_Com.IndexOf(",") >= 0) {
          string[] Coms = LStr_Com.Split(new char[] { ',' });
          if (Coms.Length == 3) {
            FIMANMandant.GStr_Pfad = Coms[0];
            FIMANMandant.GStr_Mandant_Name = Coms[1];
            Jahr = Coms[2];
            if (LBoo_Suchen) {
              int Max = 8;
              // Stays 9 when no entry matches; then the selection dialog chooses the client.
              int idx = 9;
              // Only the first seven list entries are compared. Names are trimmed and compared
              // case-insensitively, and the last match wins.
              for (i = 0; i < 7; i++) {
                if (Helper.Trim(FIMANMandant.GStr_Mandant_Name).ToUpper() ==
                  Helper.Trim(FIMANMandant.MandantListe[i].MANDANTEN_NAME).ToUpper()) {
                  idx = i;
                }
              }

              if (idx > Max) {
                HelperFTP.Mandanten(Jahr, 0, lbFehler, NotifyIcon1);
              } else {
                FIMANMandant.GMandant.INI_Mandant = Konstante.INI_Mandant_suche(idx);
              }
            }

            Con = true;
          }
        }

        FIMANMandant.GStr_Pfad = Helper.QualifyPath(FIMANMandant.GStr_Pfad);

        // Path, then the qualified client name, then the year with no separator after it.
        FIMANParameter.GStr_Datenpfad_Buchungsjahr = FIMANMandant.GStr_Pfad + Helper.QualifyPath(FIMANMandant.GStr_Mandant_Name) + Jahr;
        FIMANMandant.GMandant.Datenpfad = Helper.QualifyPath(FIMANMandant.GStr_Pfad + FIMANMandant.GStr_Mandant_Name);

        // All nine entries of T_RE_ART share the client's data path, not the booking-year path.
        for (i = 0; i < 9; i++) {
          FIMANNummern.T_RE_ART[i].pfad = FIMANMandant.GMandant.Datenpfad;
        }

        // If the year is not in FStr_Jahr, GInt_Gewähltes_Jahr keeps its previous index.
        for (i = 0; i < FIMANMandant.GInt_MAX_Buchungs_Jahre; i++) {
          if (Jahr == FIMANMandant.FStr_Jahr[i]) {
            FIMANParameter.GInt_Gewähltes_Jahr = i;
          }
        }
        FIMANParameter.GStr_BuchungsJahr = Jahr;

      } catch (Exception ex) {
        // Errors are only reported, so the caller still gets Con as it stood when the exception
        // occurred.
        FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFTP(), "ERROR", "Datenpfad_ermitteln", ex, ex.Message, true, true, false);
      }
      return Con;
    }

    static public bool Mandanten(string LStr_Buchungsjahr, int LInt_Dummy, System.Windows.Forms.ListBox lbFehler, System.Windows.Forms.NotifyIcon NotifyIcon1) {


      // Set before any dialog opens and cleared below only when the selection reports false.
      FIMANParameter.GBoo_Modale_Ansicht = true;

      bool Umbruch = true;

      if (FIMANMandant.GInt_Mandanten_Auswahl == ((int)Mandantenauswahl.Anlegen)) {
        // The copy branch leaves Umbruch true, so the modal flag stays set after the create dialog
        // closes.
        if (FIMANMandant.GInt_neue_Mandanten == ((int)neuer_Mandant.Kopieren)) {
          FIMANLogging.WriteInfoZeile_FTP(Konstanten.ProgrammnameHelper(), "INFO", "Mandanten anlegen", "");
          var LMandanten_Anlegen = new FIMANMandantenAnlegen();
          LMandanten_Anlegen.ShowDialog();
          LMandanten_Anlegen.Dispose();
        } else {
          FIMANLogging.WriteInfoZeile_FTP(Konstanten.ProgrammnameHelper(), "INFO", "Mandanten auswählen", "");
          Umbruch = Mandanten_aufrufen(NotifyIcon1);
        }
      } else if (FIMANMandant.GInt_Mandanten_Auswahl == ((int)Mandantenauswahl.Auswaehlen)) {
        FIMANLogging.WriteInfoZeile_FTP(Konstanten.ProgrammnameHelper(), "INFO", "Mandanten auswählen", "");
        Umbruch = Mandanten_aufrufen(NotifyIcon1);
      }

      if (!Umbruch) {
        FIMANParameter.GBoo_Modale_Ansicht = false;
      }
      return Umbruch;
    }

    static public bool Mandanten_aufrufen(System.Windows.Forms.NotifyIcon NotifyIcon1) {
      bool Ret = false;

      try {
        Hauptmenue_MDIForm_Refresh("Mandanten aufrufen", Modul.Mandanten_auswaehlen);

        var FormMandanten = new FIMANMandantenAuswaehlen();
        FormMandanten.ShowDialog();
        // The dialog's Abbruch flag becomes the result. If an exception occurs first, the result
        // is false.
        Ret = FormMandanten.Abbruch;
        FormMandanten.Dispose();
      }
      catch (Exception ex) {
        FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFTP(), "ERROR", "Mandanten_aufrufen", ex, ex.Message, true, true, false);
      }
      return Ret;
    }

    public static void Hauptmenue_MDIForm_Refresh(string LStr_Infotext, Modul Modulname) {
      // Builds a new main-menu instance on each call and refreshes that instance only.
      var Hauptmenue = new FTPHauptmenue();
      Hauptmenue.Infotext = LStr_Infotext;
      Hauptmenue.Mandantennamen = FIMANMandant.GStr_Mandant_Name;
      Hauptmenue.Aktuelles_Modul = Modulname;
      Hauptmenue.Refresh();
    }
  }
}
