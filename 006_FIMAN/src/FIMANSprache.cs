using System;
using System.Windows.Forms;
using System.Globalization;
using System.Threading;
using System.Resources;

namespace FIMAN
{
    /// <summary>
    /// Switches the culture of the current thread between German and English. It only affects
    /// threads that call it, and forms load their resources from the UI culture.
    /// </summary>
    public class FIMANSprache
    {
        /// <summary>
        /// The choice is stored here by callers. SpracheUmschalten does not write it.
        /// </summary>
        public static int GInt_Sprache;

        public const int CInt_Deutsch = 0;
        //angezeigte Sprache ist Deutsch
        public const int CInt_Englisch = 1;
        //angezeigte Sprache ist Englisch

        public static void SpracheUmschalten(int LInt_Sprache,
            System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            //Sprache kann auf Englisch oder Deutsch umgschaltet werden.
            //übergeben wird die neue Sprache.
            try
            {
                // Values other than the two constants change nothing.
                if (LInt_Sprache == CInt_Deutsch)
                {
                    try
                    {
                        //über das CultureInfo die Deutsche Sprache einstellen
                        // The specific culture (de-DE) of the language: Mono has no region for a
                        // neutral culture, which WinForms asks for (PageSetupDialog).
                        CultureInfo ci = CultureInfo.CreateSpecificCulture("de");
                        // Both cultures are set, so number and date formatting follows the
                        // language as well as the resource texts.
                        Thread.CurrentThread.CurrentCulture = ci;
                        Thread.CurrentThread.CurrentUICulture = ci;
                    }
                    catch (Exception)
                    {
                        throw;
                    }
                }
                else if (LInt_Sprache == CInt_Englisch)
                {
                    //über das CultureInfo die englische Sprache einstellen
                    CultureInfo ci = CultureInfo.CreateSpecificCulture("en");
                    // As in the German branch, a failure here is not swallowed. It goes to the
                    // outer handler and is reported through the tray icon.
                    Thread.CurrentThread.CurrentCulture = ci;
                    Thread.CurrentThread.CurrentUICulture = ci;
                }
            }
            catch (Exception f)
            {
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "SpracheUmschalten", f, f.Message, true, true, false);
            }
        }
    }
}
