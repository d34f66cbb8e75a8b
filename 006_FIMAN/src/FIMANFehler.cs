using System;
using System.Windows.Forms;


using ObteNix;

namespace FIMAN
{
    /// <summary>
    /// Routes error texts to the log and then to either the assistant or a message box; the
    /// web-error filter decides only about display, never about logging.
    /// </summary>
    public class FIMANFehler
    {
        /// <summary>
        /// 16.02.2018 Anzeige von Fehlertexten über den Assi
        /// 28.01.2019 Einbau Filter 
        /// </summary>
        /// <param name="NotifyIcon1"></param>
        /// <param name="LStr_Tool">Tool das den Fehler verursacht</param>
        /// <param name="LStr_ErrorStatus">Titel des Fehlers</param>
        /// <param name="LStr_ProcedurName">Procedur im Tool die den Fehler verursacht hat</param>
        /// <param name="ex">Abstrakte CLS-Konformes Austnahmeklasse</param>
        /// <param name="LStr_Text">Text Infos</param>
        /// <param name="LBoo_Weiter_Ansicht"></param>
        /// <param name="LBoo_Assistenten_unbedingt_anzeigen"></param>
        public static void Anzeige(NotifyIcon NotifyIcon1, String LStr_Tool, String LStr_ErrorStatus, String LStr_ProcedurName,
                                   System.Exception ex, String LStr_Text,
                                   Boolean LBoo_Weiter_Ansicht, Boolean LBoo_Assistenten_unbedingt_anzeigen, bool LBoo_separate_Box = false)
        {
            // Outside the MDI main form this overload forces the assistant path, while the
            // text-only overload below forces the message box in the same case.
            if (FIMANHauptmenue.GBoo_MDIForm_aktiv == false)
            {
                LBoo_separate_Box = false;
            }

            Boolean LBoo_Fehler_anzeigen = true;

            // Starts from true, so only a text matching one of the filter terms can hide the
            // message.
            LBoo_Fehler_anzeigen = FehlerPruefung(LBoo_Fehler_anzeigen, LStr_Text);

            if (FIMANParameter.GBoo_Info_Zeile_Log)
            {
                // Logging failures are swallowed so that writing the log can never stop the
                // message from being shown.
                try
                {
                    String LStr_exString = LStr_Text;
                    // With a null exception only the plain text is logged.
                    if (ex != null)
                    {
                        LStr_exString += Help.NewLine();
                        LStr_exString += ex.Message + Help.NewLine();
                        LStr_exString += ex.Source + Help.NewLine();
                        LStr_exString += ex.StackTrace + Help.NewLine();
                    }

                    FIMANLogging.WriteFehlerLog(LStr_Tool, LStr_ErrorStatus, LStr_exString, LStr_ProcedurName);
                }
                catch (System.Exception)
                {
                    // NIX
                }
            }

            if (LBoo_Fehler_anzeigen)
            {
                if (LBoo_separate_Box == false)
                {
                    // The procedure name is not passed to the assistant; only the message box
                    // title shows it.
                    Helper.Agenten_Speak(NotifyIcon1, LStr_ErrorStatus, LStr_Text, LBoo_Weiter_Ansicht, LBoo_Assistenten_unbedingt_anzeigen, AgentenSpeakIcons.Ausrufezeichen);
                }
                else
                { 
                    System.Windows.Forms.MessageBox.Show(LStr_Text, LStr_ErrorStatus + ":" + LStr_ProcedurName);
                }

            }
        }

        /// <summary>
        /// 26.01.2019 Filter, vollständig wird die Prüfung nie sein.
        /// Kommt einer der Begriffe im Text vor, entscheidet die Einstellung für Fehler 404 über die Anzeige.
        /// </summary>
        /// <param name="LBoo_Fehler_anzeigen"></param>
        /// <param name="LStr_Text"></param>
        /// <returns></returns>
        public static bool FehlerPruefung(Boolean LBoo_Fehler_anzeigen, String LStr_Text)
        {
            // A term found anywhere in the text, including at position 0, applies the
            // 404 display setting.
            if (LStr_Text.IndexOf("(308)") >= 0)
            {
                // All listed codes share the single 404 display setting; later matches overwrite
                // earlier ones with the same value, so order does not matter.
                LBoo_Fehler_anzeigen = Help.GBoo_Anzeige_Fehler404;
            }

            if (LStr_Text.IndexOf("(404)") >= 0)
            {
                LBoo_Fehler_anzeigen = Help.GBoo_Anzeige_Fehler404;
            }

            if (LStr_Text.IndexOf("(403)") >= 0)
            {
                LBoo_Fehler_anzeigen = Help.GBoo_Anzeige_Fehler404;
            }

            if (LStr_Text.IndexOf("(502)") >= 0)
            {
                LBoo_Fehler_anzeigen = Help.GBoo_Anzeige_Fehler404;
            }

            // The comparison is culture-sensitive and case-sensitive, so the connection message
            // only matches this exact German wording.
            if (LStr_Text.IndexOf("Die Verbindung wurde unerwartet getrennt.") >= 0)
            {
                LBoo_Fehler_anzeigen = Help.GBoo_Anzeige_Fehler404;
            }

            return (LBoo_Fehler_anzeigen);
        }


        /// <summary>
        /// 16.02.2018 Anzeige von Fehlertexten über den Assi
        /// 28.01.2019 Einbau Filter 
        /// </summary>
        /// <param name="NotifyIcon1"></param>
        /// <param name="LStr_Tool">Tool das den Fehler verursacht</param>
        /// <param name="LStr_Titel">Titel des Fehlers</param>
        /// <param name="LStr_ProcedurName">Procedur im Tool die den Fehler verursacht hat</param>
        /// <param name="LStr_Text">Text Infos</param>
        /// <param name="LBoo_Weiter_Ansicht"></param>
        /// <param name="LBoo_Assistenten_unbedingt_anzeigen"></param>

        public static void Anzeige(NotifyIcon NotifyIcon1, String LStr_Tool, String LStr_Titel, String LStr_ProcedurName,
                                   String LStr_Text,
                                   Boolean LBoo_Weiter_Ansicht, Boolean LBoo_Assistenten_unbedingt_anzeigen, bool LBoo_separate_Box = false)
        {
            // Without the MDI form the assistant is bypassed and the message box is used instead.
            if (FIMANHauptmenue.GBoo_MDIForm_aktiv == false)
            {
                LBoo_separate_Box = true;
            }

            Boolean LBoo_Fehler_anzeigen = true;

            LBoo_Fehler_anzeigen = FehlerPruefung(LBoo_Fehler_anzeigen, LStr_Text);

            if (FIMANParameter.GBoo_Info_Zeile_Log)
            {
                try
                {
                    FIMANLogging.WriteFehlerLog(LStr_Tool, LStr_Titel, LStr_Text, LStr_ProcedurName);
                }
                catch (System.Exception)
                {
                    // NIX
                }
            }

            if (LBoo_Fehler_anzeigen)
            {
                if (LBoo_separate_Box == false)
                    Helper.Agenten_Speak(NotifyIcon1, LStr_Titel, LStr_Text, LBoo_Weiter_Ansicht, LBoo_Assistenten_unbedingt_anzeigen, AgentenSpeakIcons.Ausrufezeichen);
                else
                {
                    // This check is always true inside the else branch.
                    if (LBoo_separate_Box)
                    {
                        System.Windows.Forms.MessageBox.Show(LStr_Text, LStr_Titel + ":" + LStr_ProcedurName);
                    }
                }
            }
        }
    }
}
