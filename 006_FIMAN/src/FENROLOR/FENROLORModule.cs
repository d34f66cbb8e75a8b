using System;
using System.IO;
using System.Windows.Forms;
using FENROLOR;

namespace FENROLOR
{
    public class FENROLORModule
    {
        /// <summary>
        /// Runs at startup. It loads the balance sheet structure only when the accounting menus are
        /// switched on. Any exception is shown to the user and not rethrown, so callers carry on
        /// either way.
        /// </summary>
        public static void Module_laden(bool LBoo_Meldung , NotifyIcon NotifyIcon1)
        {
            try
            {
                // If this flag is off, the balance sheet arrays are left exactly as they were.
                if (FIMANParameter.GBoo_Menues_anzeigen_FIBU)              // 21.06.2015
                {
                    FENROLORModule.Kontenarten_Load(NotifyIcon1);
                }
            }
            catch (Exception ex)
            {
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Module_laden", ex, ex.Message, true, true, false);
            }
        }


        /// <summary>
        /// Diese Daten werden aus der KONTEN.ART geladen.
        /// Diese Daten können noch nicht vom Kunden aus der Software geändert werden.
        /// Es handelt  sich um Daten für die Bilanzgliederung.
        /// </summary>
        public static void Kontenarten_Load(NotifyIcon NotifyIcon1)
        {
            int LInt_I = 0;
            string LStr_Buffer = null;
            string LStr_Buffer1 = null;

            // The file is looked up in the data folder of the current fiscal year, so each year
            // can have its own structure.
            if (Helper.Disk_Test(FIMANParameter.GStr_Datenpfad_Buchungsjahr, "KONTEN.ART", false, NotifyIcon1))
            {
                try
                {
                    using (StreamReader MyReader = new StreamReader(Helper.QualifyPath(FIMANParameter.GStr_Datenpfad_Buchungsjahr) + "KONTEN.ART"))
                    {
                        // If the file is empty, ReadLine returns null and the CompareTo below
                        // throws. The catch then reports it as a load error.
                        LStr_Buffer1 = MyReader.ReadLine();

                        // The version is found by comparing strings, so a header that sorts after
                        // "KONTENARTEN5" counts as a newer format. In that case nothing is read
                        // and the user is told to update.
                        if (LStr_Buffer1.CompareTo("KONTENARTEN5") > 0)
                        {
                            Helper.Agenten_Speak(NotifyIcon1, "KONTEN.ART", "Die Daten für KONTEN.ART sind in einer neueren Version gespeichert und können nicht korrekt geladen. Bitte die aktuelleste Version verwenden.", true, true, AgentenSpeakIcons.Info);
                        }
                        else if (LStr_Buffer1.CompareTo("KONTENARTEN4") >= 0)   //5.6.2013
                        {
                            LStr_Buffer = MyReader.ReadLine();
                            // Holds the highest entry index for column 0, not the number of
                            // entries, because the loop below runs up to and including it.
                            FIMANKontenplan.GInt_T_KoAnz[0] = Helper.ConvertToInteger(LStr_Buffer);
                            LStr_Buffer = MyReader.ReadLine();
                            FIMANKontenplan.GInt_T_KoAnz[1] = Helper.ConvertToInteger(LStr_Buffer);

                            LStr_Buffer = MyReader.ReadLine();
                            FIMANKontenplan.T_Nichtkonten_Arten[0] = Helper.ConvertToInteger(LStr_Buffer);
                            LStr_Buffer = MyReader.ReadLine();
                            FIMANKontenplan.T_Nichtkonten_Arten[1] = Helper.ConvertToInteger(LStr_Buffer);

                            LStr_Buffer = MyReader.ReadLine();
                            FIMANKontenplan.GInt_Konten_Arten_Gruppe = Helper.ConvertToInteger(LStr_Buffer);

                            // Column 0 is read in full before column 1, which matches the order of
                            // the blocks in the file.
                            for (int LInt_B = 0; LInt_B <= 1; LInt_B++)
                            {
                                // Resets the index for each column. The loop variable is declared
                                // outside the for statement.
                                LInt_I = 0;
                                // Includes the upper bound, so a stored value of 3 reads entries 0
                                // to 3. That is 4 blocks of 6 lines in version 4, or 4 blocks of
                                // 10 lines in version 5.
                                for (; LInt_I <= FIMANKontenplan.GInt_T_KoAnz[LInt_B]; LInt_I++)
                                {
                                    FIMANKontenplan.T_BilanzGliederung_Art[LInt_I, LInt_B].TEXT = MyReader.ReadLine();
                                    LStr_Buffer = MyReader.ReadLine();
                                    FIMANKontenplan.T_BilanzGliederung_Art[LInt_I, LInt_B].ABSCHLUSS_AUF = Helper.ConvertToInteger(LStr_Buffer);
                                    FIMANKontenplan.T_BilanzGliederung_Art[LInt_I, LInt_B].ART2 = MyReader.ReadLine();
                                    LStr_Buffer = MyReader.ReadLine();
                                    FIMANKontenplan.T_BilanzGliederung_Art[LInt_I, LInt_B].ART3 = Helper.ConvertToInteger(LStr_Buffer);

                                    FIMANKontenplan.T_BilanzGliederung_Art[LInt_I, LInt_B].INFO = MyReader.ReadLine();
                                    LStr_Buffer = MyReader.ReadLine();
                                    FIMANKontenplan.T_BilanzGliederung_Art[LInt_I, LInt_B].KOMMENTAR = Helper.ConvertToInteger(LStr_Buffer);

                                    // Only version 5 files hold these four extra lines per entry.
                                    // For version 4 files these fields keep whatever values they
                                    // had before.
                                    if (LStr_Buffer1.CompareTo("KONTENARTEN5") >= 0)
                                    {
                                        LStr_Buffer = MyReader.ReadLine();
                                        FIMANKontenplan.T_BilanzGliederung_Art[LInt_I, LInt_B].BERECHNUNG = Helper.ConvertToInteger(LStr_Buffer);

                                        LStr_Buffer = MyReader.ReadLine();
                                        FIMANKontenplan.T_BilanzGliederung_Art[LInt_I, LInt_B].INDEX1 = Helper.ConvertToInteger(LStr_Buffer);

                                        LStr_Buffer = MyReader.ReadLine();
                                        FIMANKontenplan.T_BilanzGliederung_Art[LInt_I, LInt_B].POS_KONTENPLAN = Helper.ConvertToInteger(LStr_Buffer);

                                        LStr_Buffer = MyReader.ReadLine();
                                        FIMANKontenplan.T_BilanzGliederung_Art[LInt_I, LInt_B].BERECH1 = FIMAN.Help.ConvertToBoolean(LStr_Buffer);
                                    }
                                }
                            }
                        }
                    }
                }
                catch (Exception ex)
                {
                    FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "KO_arten_Load", ex, ex.Message, true, true, false);
                }
            }
            else
            {
                // Shows the full path that was tried, so the user can see which fiscal year folder
                // is missing the file.
                Helper.Agenten_Speak(NotifyIcon1, "Bilanzgliederung", "Die Bilanzgliederung konnte nicht geladen werden: " + Helper.QualifyPath(FIMANParameter.GStr_Datenpfad_Buchungsjahr) + "KONTEN.ART" , true, true, AgentenSpeakIcons.Info);
            }
        }
    }
}
