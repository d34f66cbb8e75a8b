using System;
using System.Drawing;
using System.Windows.Forms;

namespace FIMAN
{
    /// <summary>
    /// Holds one window's restored placement while the stored values are read back; only the load
    /// path creates it, and fields such as X and Y are never set here.
    /// </summary>
    public class FIMANKoordinaten
    {
        internal int X { get; set; }
        internal int Y { get; set; }
        internal int Top { get; set; }
        internal int Left { get; set; }
        internal int Width { get; set; }
        internal int Height { get; set; }
        internal System.Windows.Forms.FormWindowState WindowState { get; set; }
        internal string DisplayName { get; set; }


        #region Fenster - Koordinaten - speichern

        /// <summary>
        /// Fenster - Koordinaten - speichern 
        /// Achtung für Registrierung notwendig.
        /// </summary>
        public static void Fenster_Koordinaten_speichern(string LStr_Modulname, System.Windows.Forms.Form LForm)
        {
            // The monitor is stored by device name so the next load can tell whether that screen
            // is still attached.
            string LStrDisplay = Help.GetDeviceName(LForm);

            // State and monitor are written on every save, whatever the window state, so a
            // maximized or minimized window still comes back in that state.
            Registrierung.Write("Fenster", LStr_Modulname + "Einstellungen_WindowState", Helper.ConvertToInteger(LForm.WindowState));
            Registrierung.Write("Fenster", LStr_Modulname + "Einstellungen_Monitor", LStrDisplay);

            // Position and size are saved only for a normal window; a maximized or minimized form
            // reports bounds that would be wrong to restore, so the last normal bounds stay in
            // place.
            if (LForm.WindowState == System.Windows.Forms.FormWindowState.Normal)
            {
                Registrierung.Write("Fenster", LStr_Modulname + "Einstellungen_Top", LForm.Top);
                Registrierung.Write("Fenster", LStr_Modulname + "Einstellungen_Left", LForm.Left);
                Registrierung.Write("Fenster", LStr_Modulname + "Einstellungen_Width", LForm.Width);
                Registrierung.Write("Fenster", LStr_Modulname + "Einstellungen_Height", LForm.Height);
            }
        }
        #endregion


        #region Fenster - Koordinaten - laden

        /// <summary>
        /// Fenster - Koordinaten - laden 
        /// Achtung für Registrierung notwendig.
        /// </summary>
        public static void Fenster_Koordinaten_laden(string LStr_Modulname, System.Windows.Forms.Form LForm, int LInt_Vorgabe_Width, int LInt_Vorgabe_Height)
        {


            try
            {
                FIMANKoordinaten IS = new FIMANKoordinaten();

                bool BKey_exist = false;
                try
                {
                    // A missing state value falls back to Normal; the checked integer is cast
                    // straight to FormWindowState, so it must stay in that enum's range.
                    int value = Helper.KoordinatenCheck(LForm, Registrierung.Read("Fenster", LStr_Modulname + "Einstellungen_WindowState", Helper.ConvertToInteger(System.Windows.Forms.FormWindowState.Normal)), -1);
                    IS.WindowState = (System.Windows.Forms.FormWindowState)value;

                    // Width and height fall back to the caller's default size when no value has
                    // been stored yet.
                    IS.Width = Helper.KoordinatenCheck(LForm, Registrierung.Read("Fenster", LStr_Modulname + "Einstellungen_Width", LInt_Vorgabe_Width), -1);
                    IS.Height = Helper.KoordinatenCheck(LForm, Registrierung.Read("Fenster", LStr_Modulname + "Einstellungen_Height", LInt_Vorgabe_Height), -1);

                    // Without a stored monitor the name "Display0" is assumed, and the screen
                    // check below decides which branch places the window.
                    IS.DisplayName = Registrierung.Read("Fenster", LStr_Modulname + "Einstellungen_Monitor", "Display0");

                    // Only this result chooses between restoring the stored position and centring
                    // the window anew.
                    BKey_exist = Help.GetScreen_ok(IS.DisplayName);

                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANKoordinaten:Fenster_Koordinaten_laden1", ex);
                    throw;
                }

                if (BKey_exist)
                {
                    //Vorhandete Koordinaten wiedereinfügen

                    try
                    {
                        // On a known screen the stored top and left are used unchecked; only when
                        // missing do they fall back to the screen-derived values from the current
                        // form size.
                        IS.Top = Registrierung.Read("Fenster", LStr_Modulname + "Einstellungen_Top", Helper.ScreenkoordinatenHeight(LForm.Height));
                        IS.Left = Registrierung.Read("Fenster", LStr_Modulname + "Einstellungen_Left", Helper.ScreenkoordinatenWidth(LForm.Width));

                        LForm.Top = IS.Top;
                        LForm.Left = IS.Left;
                        LForm.Width = IS.Width;
                        LForm.Height = IS.Height;
                        // The stored state is applied after the bounds, so a maximized window
                        // keeps its normal bounds for when it is restored.
                        LForm.WindowState = IS.WindowState;
                        LForm.Refresh();
                    }
                    catch (Exception ex)
                    {
                        FIMANLogging.WriteErrorLog("ERROR", "FIMANKoordinaten:Fenster_Koordinaten_laden2", ex);
                        throw;
                    }
                }
                else
                {
                    //Daten ohne Relevanz (neue Positionierung einfügen)
                    try
                    {
                        // These stored values are read and checked but not applied; the form below
                        // is placed from its current size instead.
                        IS.Top = Helper.KoordinatenCheck(LForm, Registrierung.Read("Fenster", LStr_Modulname + "Einstellungen_Top", Helper.ScreenkoordinatenHeight(LForm.Height)), -1);
                        IS.Left = Helper.KoordinatenCheck(LForm, Registrierung.Read("Fenster", LStr_Modulname + "Einstellungen_Left", Helper.ScreenkoordinatenWidth(LForm.Width)), -1);

                        Size LSize = new Size(LInt_Vorgabe_Width, LInt_Vorgabe_Height);
                        LForm.Size = LSize;
                        // Setting ClientSize after Size makes the default describe the inner area,
                        // so the outer window ends up larger by the border and title bar.
                        LForm.ClientSize = LSize;
                        // The window is centred with the default size it has now.
                        LForm.Top = Helper.ScreenkoordinatenHeight(LForm.Height);
                        LForm.Left = Helper.ScreenkoordinatenWidth(LForm.Width);
                    }
                    catch (Exception ex)
                    {
                        FIMANLogging.WriteErrorLog("ERROR", "FIMANKoordinaten:Fenster_Koordinaten_laden3", ex);
                        throw;
                    }
                }
            }
            catch (Exception ex)
            {
                // Every inner catch logs and rethrows, so a failure is logged twice, once here and
                // once with its own tag, before it reaches the caller.
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKoordinaten:Fenster_Koordinaten_laden4", ex);
                throw;
            }
        }
        #endregion
    }
}
