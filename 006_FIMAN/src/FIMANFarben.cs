using System;
using System.Drawing;
using System.Windows.Forms;
using System.Windows.Forms.DataVisualization.Charting;

namespace FIMAN
{
    /// <summary>
    /// Static holder for the colour scheme and fonts. Every method reads the shared static fields,
    /// so changing GFar_Background_Farbe or the ribbon numbers affects all windows styled after
    /// that point. Windows already styled keep their colours until they are styled again.
    /// </summary>
    public class FIMANFarben
    {
        public static int GInt_XPFarbe_SideMenue = 1;

        public static int GInt_XPFarbe_FensterTitel = 0;

        /// <summary>
        /// Aktuelle Anzahl an FarbTabellen-Elementen: 28
        /// </summary>
        public static int GCon_FarbAnzahl = 28;

        /// <summary>
        /// The array has GCon_FarbAnzahl + 1 slots so the chart colours can be addressed as
        /// 1..GCon_FarbAnzahl. With 28 that makes 29 slots, and slot 0 is never assigned here.
        /// Until Farben_Chart_festlegen runs, every slot holds the default Color value.
        /// </summary>
        public static Color[] GCol_FarbTabelle = new Color[GCon_FarbAnzahl + 1];

        /// <summary>
        /// Farbe Nummer für Hintergrundfarben.
        /// </summary>
        public static Farben.Farbe GFar_Background_Farbe = Farben.Farbe.grau1;

        public static int GInt_RibbonMenue_Farbe_Nummer = 0;

        public static int GInt_RibbonMenue_Style_Office = 2;

        public const int GCInt_Farbe_Form_Hintergrund = 0;
        public const int GCInt_Farbe_Menueleiste = 1;
        public const int GCInt_Farbe_Control_Hintergrund_Tab = 2;
        public const int GCInt_Farbe_Control_Hintergrund_wie_Form = 3;
        public const int GCInt_Farbe_Assistent_rechts_Hintergrund = 4;
        public static int GInt_SideBar_Theme_Nummer;

        public static void RibbonAnpassung(Ribbon ribbonMenue, bool LBoo_OrbVisible = false, bool LBoo_QuickAcessToolbar = false, int LInt_Hoehe = 200)
        {
            ribbonMenue.OrbVisible = LBoo_OrbVisible;
            ribbonMenue.QuickAcessToolbar.Visible = LBoo_QuickAcessToolbar;
            // The caption bar follows the quick access toolbar flag, so hiding the toolbar hides
            // the caption bar as well.
            ribbonMenue.CaptionBarVisible = LBoo_QuickAcessToolbar;
            try
            {
                // Only 0, 1 and 2 are mapped. Any other value leaves the ribbon's current OrbStyle
                // in place.
                switch (GInt_RibbonMenue_Style_Office)
                {
                    case 0:
                        ribbonMenue.OrbStyle = RibbonOrbStyle.Office_2007;
                        break;
                    case 1:
                        ribbonMenue.OrbStyle = RibbonOrbStyle.Office_2010;
                        break;
                    case 2:
                        ribbonMenue.OrbStyle = RibbonOrbStyle.Office_2013;
                        break;
                }
                // The theme colour is set on the static Theme and not on ribbonMenue, so it
                // applies to the ribbon library as a whole. Numbers outside 0..6 keep the previous
                // theme colour.
                switch (GInt_RibbonMenue_Farbe_Nummer)
                {
                    case 0:
                        Theme.ThemeColor = RibbonTheme.Blue;
                        break;
                    case 1:
                        Theme.ThemeColor = RibbonTheme.Black;
                        break;
                    case 2:
                        Theme.ThemeColor = RibbonTheme.Silver;
                        break;
                    case 3:
                        Theme.ThemeColor = RibbonTheme.Scenic;
                        break;
                    case 4:
                        Theme.ThemeColor = RibbonTheme.Green;
                        break;
                    case 5:
                        Theme.ThemeColor = RibbonTheme.Orange;
                        break;
                    case 6:
                        Theme.ThemeColor = RibbonTheme.Brown;
                        break;
                }
            }
            catch (Exception ex)
            {
                // The error is logged, then rethrown with "throw;" so the caller still sees the
                // original exception and stack trace.
                FIMANLogging.WriteErrorLog("ERROR", "RibbonAnpassung", ex);
                throw;
            }

        }

        public static void XPFarbe_laden()
        {
            try
            {
                FIMANMandant MandantInfo = FIMANMandant.GMandant;
                // The key "XPFarbe_SideMenue.net" holds GInt_SideBar_Theme_Nummer, not
                // GInt_XPFarbe_SideMenue. XPFarbe_speichern writes the same field under the same
                // key, so both methods must be renamed together or the saved value is lost.
                GInt_SideBar_Theme_Nummer = INI.Read("Farben", "XPFarbe_SideMenue.net", GInt_SideBar_Theme_Nummer, INI.INIPROFIL.LOKAL_Registry_0, MandantInfo);
                GInt_XPFarbe_FensterTitel = INI.Read("Farben", "XPFarbe_FensterTitel", GInt_XPFarbe_FensterTitel, INI.INIPROFIL.LOKAL_Registry_0, MandantInfo);
                // RibbonAnpassung maps only 0..6. Other stored numbers leave the current theme
                // colour unchanged.
                GInt_RibbonMenue_Farbe_Nummer = INI.Read("Farben", "XPFarbe_RibbonFarbe", GInt_RibbonMenue_Farbe_Nummer, INI.INIPROFIL.LOKAL_Registry_0, MandantInfo);
                // The current ribbon style is passed as the fallback, so a missing entry keeps the
                // value already in memory (2 at start-up).
                int LInt_RibbonMenue_Style_Office_Temp = GInt_RibbonMenue_Style_Office;
                // Any integer is accepted here. RibbonAnpassung only knows 0..2, and other numbers
                // leave OrbStyle as it was.
                GInt_RibbonMenue_Style_Office = INI.Read("Farben", "XPFarbe_StyleOffice", LInt_RibbonMenue_Style_Office_Temp, INI.INIPROFIL.LOKAL_Registry_0, MandantInfo);
                // The stored integer is cast to the enum without a range check. A number that
                // matches no member reaches the default branches of the switches below, which keep
                // each method's starting colour. A missing entry reads as 0.
                GFar_Background_Farbe = (Farben.Farbe)INI.Read("Farben", "Background", 0, INI.INIPROFIL.LOKAL_Registry_0, MandantInfo);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "XPFarbe_laden", ex);
                throw;
            }
        }

        public static Font Tablet_Font_Titel()
        {
            // Each call returns a new Font, and the caller's control takes it over.
            Font LFon_Titel = new Font("Segoe UI Light", 22, FontStyle.Regular);
            return LFon_Titel;
        }

        /// <summary>
        /// Only silber differs (blue), since its background is light. All other schemes use khaki.
        /// </summary>
        public static Color Tablet_ForeColor_Hervorheben()
        {
            Color LCol_Farbe = Color.Khaki;
            switch (GFar_Background_Farbe)
            {
                case Farben.Farbe.grau1:
                    LCol_Farbe = Color.Khaki;
                    break;
                case Farben.Farbe.gruen:
                    LCol_Farbe = Color.Khaki;
                    break;
                case Farben.Farbe.blau:
                    LCol_Farbe = Color.Khaki;
                    break;
                case Farben.Farbe.silber:
                    LCol_Farbe = Color.Blue;
                    break;
                case Farben.Farbe.grau2:
                    LCol_Farbe = Color.Khaki;
                    break;
                default:
                    break;
            }
            return LCol_Farbe;
        }

        public static Color Tablet_ForeColor_Titel(FormArt frm)
        {
            // Every window type other than Assistent gets a blue title. Within Assistent, a value
            // outside the known schemes also stays blue.
            Color LCol_Farbe = Color.Blue;

            switch (frm)
            {
                case FormArt.Assistent:
                    switch (GFar_Background_Farbe)
                    {
                        case Farben.Farbe.grau1:
                            LCol_Farbe = Color.White;
                            break;
                        case Farben.Farbe.gruen:
                            LCol_Farbe = Color.White;
                            break;
                        case Farben.Farbe.blau:
                            LCol_Farbe = Color.White;
                            break;
                        case Farben.Farbe.silber:
                            LCol_Farbe = Color.Blue;
                            break;
                        case Farben.Farbe.grau2:
                            LCol_Farbe = Color.White;
                            break;
                        default:
                            break;
                    }
                    break;
                default:
                    LCol_Farbe = Color.Blue;
                    break;
            }
            return LCol_Farbe;
        }

        /// <summary>
        /// This content colour is also used by StatusleisteAnpassung for the status bar text of
        /// Assistent windows.
        /// </summary>
        public static Color Tablet_ForeColor_Inhalt()
        {
            Color LCol_Farbe = Color.Yellow;
            switch (GFar_Background_Farbe)
            {
                case Farben.Farbe.grau1:
                    LCol_Farbe = Color.Yellow;
                    break;
                case Farben.Farbe.grau2:
                    LCol_Farbe = Color.Yellow;
                    break;
                case Farben.Farbe.gruen:
                    LCol_Farbe = Color.Yellow;
                    break;
                case Farben.Farbe.blau:
                    LCol_Farbe = Color.Khaki;
                    break;
                case Farben.Farbe.silber:
                    LCol_Farbe = Color.Black;
                    break;
                default:
                    break;
            }
            return LCol_Farbe;
        }

        public static Color Tablet_ForeColor_PlusAlternativ()
        {
            // grau1, grau2 and blau use white and the light schemes use black. This method and
            // Tablet_ForeColor_Plus currently give identical results.
            Color LCol_Farbe = Color.White;
            switch (GFar_Background_Farbe)
            {
                case Farben.Farbe.grau1:
                    LCol_Farbe = Color.White;
                    break;
                case Farben.Farbe.grau2:
                    LCol_Farbe = Color.White;
                    break;
                case Farben.Farbe.gruen:
                    LCol_Farbe = Color.Black;
                    break;
                case Farben.Farbe.blau:
                    LCol_Farbe = Color.White;
                    break;
                case Farben.Farbe.silber:
                    LCol_Farbe = Color.Black;
                    break;
                default:
                    break;
            }
            return LCol_Farbe;
        }

        public static Color Tablet_ForeColor_Plus()
        {
            Color LCol_Farbe = Color.White;
            switch (GFar_Background_Farbe)
            {
                case Farben.Farbe.grau1:
                    LCol_Farbe = Color.White;
                    break;
                case Farben.Farbe.grau2:
                    LCol_Farbe = Color.White;
                    break;
                case Farben.Farbe.gruen:
                    LCol_Farbe = Color.Black;
                    break;
                case Farben.Farbe.blau:
                    LCol_Farbe = Color.White;
                    break;
                case Farben.Farbe.silber:
                    LCol_Farbe = Color.Black;
                    break;
                default:
                    break;
            }
            return LCol_Farbe;
        }

        public static Color Tablet_ForeColor_MinusAlternativ()
        {
            Color LCol_Farbe = Color.OrangeRed;
            switch (GFar_Background_Farbe)
            {
                case Farben.Farbe.grau1:
                    LCol_Farbe = Color.OrangeRed;
                    break;
                case Farben.Farbe.grau2:
                    LCol_Farbe = Color.OrangeRed;
                    break;
                case Farben.Farbe.gruen:
                    LCol_Farbe = Color.OrangeRed;
                    break;
                case Farben.Farbe.blau:
                    LCol_Farbe = Color.Red;
                    break;
                case Farben.Farbe.silber:
                    LCol_Farbe = Color.OrangeRed;
                    break;
                default:
                    break;
            }
            return LCol_Farbe;
        }

        public static Color Tablet_ForeColor_Minus()
        {
            // Every known scheme maps to red, so the switch only fixes the mapping for later
            // changes.
            Color LCol_Farbe = Color.Red;
            switch (GFar_Background_Farbe)
            {
                case Farben.Farbe.grau1:
                    LCol_Farbe = Color.Red;
                    break;
                case Farben.Farbe.grau2:
                    LCol_Farbe = Color.Red;
                    break;
                case Farben.Farbe.gruen:
                    LCol_Farbe = Color.Red;
                    break;
                case Farben.Farbe.blau:
                    LCol_Farbe = Color.Red;
                    break;
                case Farben.Farbe.silber:
                    LCol_Farbe = Color.Red;
                    break;
                default:
                    break;
            }
            return LCol_Farbe;
        }

        public static Color Tablet_ForeColor_Beschriftung()
        {
            Color LCol_Farbe = Color.White;
            switch (GFar_Background_Farbe)
            {
                case Farben.Farbe.grau1:
                    LCol_Farbe = Color.White;
                    break;
                case Farben.Farbe.gruen:
                    LCol_Farbe = Color.White;
                    break;
                case Farben.Farbe.blau:
                    LCol_Farbe = Color.White;
                    break;
                case Farben.Farbe.silber:
                    LCol_Farbe = Color.Black;
                    break;
                case Farben.Farbe.grau2:
                    LCol_Farbe = Color.White;
                    break;
                default:
                    break;
            }
            return LCol_Farbe;
        }

        public static void Tablet_Label_PfadInfo(Label lbl)
        {
            lbl.ForeColor = Color.Yellow;
            lbl.BackColor = Color.Blue;
        }

        /// <summary>
        /// Control overload: only colours are set. Callers whose argument is statically a Control,
        /// such as the container walks below, always land here, even for a TextBox.
        /// </summary>
        public static void Tablet_TextBox(Control txt, FormArt frm = FormArt.Standard)
        {
            Color LCol_Vordergrund = Color.Black;
            Color LCol_Hintergrund = Color.White;
            switch (frm)
            {
                case FormArt.Assistent:
                    switch (GFar_Background_Farbe)
                    {
                        case Farben.Farbe.grau1:
                            LCol_Vordergrund = Color.Yellow;
                            // The background comes from Tablet_Backcolor so an input field in an
                            // Assistent window blends with the window background. Silber instead
                            // uses a plain white field.
                            LCol_Hintergrund = Tablet_Backcolor(frm);
                            break;
                        case Farben.Farbe.gruen:
                            LCol_Vordergrund = Color.Yellow;
                            LCol_Hintergrund = Tablet_Backcolor(frm);
                            break;
                        case Farben.Farbe.blau:
                            LCol_Vordergrund = Color.Khaki;
                            LCol_Hintergrund = Tablet_Backcolor(frm);
                            break;
                        case Farben.Farbe.silber:
                            LCol_Vordergrund = Color.Black;
                            LCol_Hintergrund = Color.White;
                            break;
                        case Farben.Farbe.grau2:
                            LCol_Vordergrund = Color.Yellow;
                            LCol_Hintergrund = Tablet_Backcolor(frm);
                            break;
                        default:
                            break;
                    }
                    break;
                case FormArt.NonAssistent:
                    LCol_Vordergrund = Color.Black;
                    LCol_Hintergrund = Color.White;
                    break;
                case FormArt.Optionsfenster:
                    LCol_Vordergrund = Color.Black;
                    LCol_Hintergrund = Color.White;
                    break;
                default:
                    break;
            }
            txt.ForeColor = LCol_Vordergrund;
            txt.BackColor = LCol_Hintergrund;
        }

        /// <summary>
        /// Chosen when the argument is statically a TextBox. Besides the colours it sets MaxLength
        /// (1000 unless given) and a FixedSingle border. Optionsfenster has no case here, but the
        /// default branch keeps black on white, which is the same result as in the Control
        /// overload.
        /// </summary>
        public static void Tablet_TextBox(TextBox txt, FormArt frm = FormArt.Standard, int Laenge = 1000)
        {
            Color LCol_Vordergrund = Color.Black;
            Color LCol_Hintergrund = Color.White;
            switch (frm)
            {
                case FormArt.Assistent:
                    switch (GFar_Background_Farbe)
                    {
                        case Farben.Farbe.grau1:
                            LCol_Vordergrund = Color.Yellow;
                            LCol_Hintergrund = Tablet_Backcolor(frm);
                            break;
                        case Farben.Farbe.gruen:
                            LCol_Vordergrund = Color.Yellow;
                            LCol_Hintergrund = Tablet_Backcolor(frm);
                            break;
                        case Farben.Farbe.blau:
                            LCol_Vordergrund = Color.Khaki;
                            LCol_Hintergrund = Tablet_Backcolor(frm);
                            break;
                        case Farben.Farbe.silber:
                            LCol_Vordergrund = Color.Black;
                            LCol_Hintergrund = Color.White;
                            break;
                        case Farben.Farbe.grau2:
                            LCol_Vordergrund = Color.Yellow;
                            LCol_Hintergrund = Tablet_Backcolor(frm);
                            break;
                        default:
                            break;
                    }
                    break;
                case FormArt.NonAssistent:
                    LCol_Vordergrund = Color.Black;
                    LCol_Hintergrund = Color.White;
                    break;
                default:
                    break;
            }
            txt.BackColor = LCol_Hintergrund;
            txt.ForeColor = LCol_Vordergrund;
            txt.MaxLength = Laenge;
            txt.BorderStyle = BorderStyle.FixedSingle;
        }

        /// <summary>
        /// Unlike Tablet_Backcolor, this ignores the window type and uses a separate set of panel
        /// colours. A value outside the known schemes leaves the panel unchanged.
        /// </summary>
        public static void Tablet_Backcolor_Fenster(Panel pan)
        {
            switch (GFar_Background_Farbe)
            {
                case Farben.Farbe.grau1:
                    pan.BackColor = Color.FromArgb(64, 64, 64);
                    pan.ForeColor = Color.White;
                    break;
                case Farben.Farbe.grau2:
                    pan.BackColor = Color.FromArgb(64, 64, 64);
                    pan.ForeColor = Color.White;
                    break;
                case Farben.Farbe.gruen:
                    pan.BackColor = Color.LightGreen;
                    pan.ForeColor = Color.White;
                    break;
                case Farben.Farbe.blau:
                    pan.BackColor = Color.FromArgb(0, 112, 158);
                    pan.ForeColor = Color.White;
                    break;
                case Farben.Farbe.silber:
                    pan.BackColor = Color.FromArgb(240, 240, 240);
                    pan.ForeColor = Color.Black;
                    break;
                default:
                    break;
            }
        }

        public static void Tablet_Textbox_Suchfeld(Control ctl)
        {
            // Search fields always get pale yellow with black text, independent of the scheme.
            ctl.BackColor = Color.FromArgb(255, 255, 192);
            ctl.ForeColor = Color.Black;
        }

        /// <summary>
        /// This is the central background rule. Only Assistent windows follow the chosen scheme,
        /// and the other window types always get white. An enum value outside the named members
        /// keeps white too.
        /// </summary>
        public static Color Tablet_Backcolor(FormArt frm)
        {
            Color LCol_BackColor = Color.White;
            switch (frm)
            {
                case FormArt.Assistent:
                    switch (GFar_Background_Farbe)
                    {
                        case Farben.Farbe.grau1:
                            LCol_BackColor = Color.FromArgb(31, 36, 42);
                            break;
                        case Farben.Farbe.grau2:
                            LCol_BackColor = Color.FromArgb(66, 66, 66);
                            break;
                        case Farben.Farbe.gruen:
                            LCol_BackColor = Color.Green;
                            break;
                        case Farben.Farbe.blau:
                            LCol_BackColor = Color.FromArgb(36, 9, 49);
                            break;
                        case Farben.Farbe.silber:
                            LCol_BackColor = Color.White;
                            break;
                        default:
                            break;
                    }
                    break;
                case FormArt.NonAssistent:
                    LCol_BackColor = Color.White;
                    break;
                case FormArt.Optionsfenster:
                    LCol_BackColor = Color.White;
                    break;
                default:
                    break;
            }
            return LCol_BackColor;
        }

        /// <summary>
        /// The section, key names and storage profile must match XPFarbe_laden exactly, or the
        /// saved scheme is not found on the next load. No exception handling here, unlike
        /// XPFarbe_laden, so failures reach the caller without a log entry.
        /// </summary>
        public static void XPFarbe_speichern()
        {
            FIMANMandant MandantInfo = FIMANMandant.GMandant;
            INI.Write("Farben", "XPFarbe_SideMenue.net", GInt_SideBar_Theme_Nummer, INI.INIPROFIL.LOKAL_Registry_0, MandantInfo);
            INI.Write("Farben", "XPFarbe_FensterTitel", GInt_XPFarbe_FensterTitel, INI.INIPROFIL.LOKAL_Registry_0, MandantInfo);
            INI.Write("Farben", "XPFarbe_RibbonFarbe", GInt_RibbonMenue_Farbe_Nummer, INI.INIPROFIL.LOKAL_Registry_0, MandantInfo);
            INI.Write("Farben", "XPFarbe_StyleOffice", GInt_RibbonMenue_Style_Office, INI.INIPROFIL.LOKAL_Registry_0, MandantInfo);
            // The enum is stored as its integer value, which is the form XPFarbe_laden casts back.
            INI.Write("Farben", "Background", Convert.ToInt32(GFar_Background_Farbe), INI.INIPROFIL.LOKAL_Registry_0, MandantInfo);
        }

        // Farbtabelle,
        //   ausgelegt für Index zwischen 1..GCon_FarbAnzahl!
        public static void Farben_Chart_festlegen()
        {
            // Entries 1..28 are filled in a fixed order, so a chart series that picks its colour
            // by index gets the same colour on every run. GCon_FarbAnzahl must not shrink below 28
            // or these assignments run past the array.
            GCol_FarbTabelle[1] = Color.Black;
            GCol_FarbTabelle[2] = Color.Blue;
            GCol_FarbTabelle[3] = Color.Brown;
            GCol_FarbTabelle[4] = Color.Chocolate;
            GCol_FarbTabelle[5] = Color.Cyan;
            GCol_FarbTabelle[6] = Color.DarkGray;
            GCol_FarbTabelle[7] = Color.DarkOrange;
            GCol_FarbTabelle[8] = Color.DarkRed;
            GCol_FarbTabelle[9] = Color.DarkViolet;
            GCol_FarbTabelle[10] = Color.Gold;
            GCol_FarbTabelle[11] = Color.Gray;
            GCol_FarbTabelle[12] = Color.Green;
            GCol_FarbTabelle[13] = Color.Khaki;
            GCol_FarbTabelle[14] = Color.LightBlue;
            GCol_FarbTabelle[15] = Color.LightGray;
            GCol_FarbTabelle[16] = Color.Magenta;
            GCol_FarbTabelle[17] = Color.MidnightBlue;
            GCol_FarbTabelle[18] = Color.Navy;
            GCol_FarbTabelle[19] = Color.Olive;
            GCol_FarbTabelle[20] = Color.Orange;
            GCol_FarbTabelle[21] = Color.Pink;
            GCol_FarbTabelle[22] = Color.Red;
            GCol_FarbTabelle[23] = Color.Silver;
            GCol_FarbTabelle[24] = Color.SkyBlue;
            GCol_FarbTabelle[25] = Color.SteelBlue;
            GCol_FarbTabelle[26] = Color.Violet;
            GCol_FarbTabelle[27] = Color.Yellow;
            GCol_FarbTabelle[28] = Color.YellowGreen;
        }

        /// <summary>
        /// The border style comes from the caller. The background is the scheme colour only for
        /// Assistent windows and white otherwise.
        /// </summary>
        public static void PanelAnpassung(Panel pan, FormArt frm, BorderStyle Rand)
        {
            Color LCol_Hintergrund;
            if (frm == FormArt.Assistent)
            {
                LCol_Hintergrund = Tablet_Backcolor(frm);
            }
            else
            {
                LCol_Hintergrund = Color.White;
            }
            pan.BackColor = LCol_Hintergrund;
            pan.BorderStyle = Rand;
        }

        public static void GroupBoxAnpassung(GroupBox gp, FormArt frm)
        {
            Color LCol_Hintergrund;
            if (frm == FormArt.Assistent)
            {
                LCol_Hintergrund = Tablet_Backcolor(frm);
            }
            else
            {
                LCol_Hintergrund = Color.White;
            }
            gp.BackColor = LCol_Hintergrund;
        }

        public static void ListViewAnpassung(DataGridView grv, Boolean LBoo_Schriftanpassen = true, FormArt frm = FormArt.Standard)
        {
            Color LCol_Vordergrund = Color.Black;
            Color LCol_Vordergrund_Alternativ = Color.Black;
            switch (frm)
            {
                case FormArt.Assistent:
                    switch (GFar_Background_Farbe)
                    {
                        case Farben.Farbe.grau1:
                            LCol_Vordergrund = Color.Yellow;
                            LCol_Vordergrund_Alternativ = Color.Yellow;
                            break;
                        case Farben.Farbe.grau2:
                            LCol_Vordergrund = Color.Yellow;
                            LCol_Vordergrund_Alternativ = Color.Yellow;
                            break;
                        case Farben.Farbe.gruen:
                            LCol_Vordergrund = Color.White;
                            LCol_Vordergrund_Alternativ = Color.White;
                            break;
                        case Farben.Farbe.blau:
                            LCol_Vordergrund = Color.Yellow;
                            LCol_Vordergrund_Alternativ = Color.Yellow;
                            break;
                        case Farben.Farbe.silber:
                            LCol_Vordergrund = Color.Black;
                            LCol_Vordergrund_Alternativ = Color.Black;
                            break;
                        default:
                            break;
                    }
                    break;
                default:
                    LCol_Vordergrund = Color.Black;
                    LCol_Vordergrund_Alternativ = Color.Black;
                    break;
            }
            // Normal and alternating rows get the same background, and both fore colours are equal
            // in every branch, so the rows look alike.
            grv.DefaultCellStyle.BackColor = Tablet_Backcolor(frm);
            grv.DefaultCellStyle.ForeColor = LCol_Vordergrund;
            grv.AlternatingRowsDefaultCellStyle.BackColor = Tablet_Backcolor(frm);
            grv.AlternatingRowsDefaultCellStyle.ForeColor = LCol_Vordergrund_Alternativ;
            grv.BackColor = Tablet_Backcolor(frm);
            grv.ForeColor = LCol_Vordergrund;
            // Only the standard list font is applied to grids, with no per-list choice as ListView
            // and ListBox have.
            if (LBoo_Schriftanpassen)
            {
                Schriftanpassung(grv);
            }
        }

        /// <summary>
        /// This returns the fore colour for sum rows, chosen to stand out from the list text of the
        /// same scheme. Unknown schemes get yellow.
        /// </summary>
        public static Color ListViewAnpassung_Summenzeile()
        {
            Color LCol_Color = Color.Yellow;
            switch (GFar_Background_Farbe)
            {
                case Farben.Farbe.grau1:
                    LCol_Color = Color.White;
                    break;
                case Farben.Farbe.grau2:
                    LCol_Color = Color.White;
                    break;
                case Farben.Farbe.gruen:
                    LCol_Color = Color.Yellow;
                    break;
                case Farben.Farbe.blau:
                    LCol_Color = Color.White;
                    break;
                case Farben.Farbe.silber:
                    LCol_Color = Color.Gray;
                    break;
                default:
                    break;
            }
            return LCol_Color;
        }

        public static void ListViewAnpassung(ListView Lv, Boolean LBoo_Schriftanpassen = true, FormArt frm = FormArt.Standard, Boolean LBoo_MultiSelect = false, Boolean LBoo_Checkbox = false, FormName Liste = FormName.Standard)
        {
            // Keeping the selection visible without focus and selecting full rows is applied to
            // every list passed in, overriding designer settings.
            Lv.HideSelection = false;
            Lv.FullRowSelect = true;
            Lv.View = View.Details;
            Lv.GridLines = false;
            // OwnerDraw is switched off here, so any custom drawing set up earlier on this
            // ListView stops.
            Lv.OwnerDraw = false;
            Lv.MultiSelect = LBoo_MultiSelect;
            Lv.BorderStyle = BorderStyle.FixedSingle;
            Lv.CheckBoxes = LBoo_Checkbox;
            Lv.ShowItemToolTips = true;
            switch (frm)
            {
                case FormArt.Assistent:
                    Lv.BackColor = Tablet_Backcolor(frm);
                    switch (GFar_Background_Farbe)
                    {
                        case Farben.Farbe.grau1:
                            Lv.ForeColor = Color.Yellow;
                            break;
                        case Farben.Farbe.grau2:
                            Lv.ForeColor = Color.Yellow;
                            break;
                        case Farben.Farbe.gruen:
                            Lv.ForeColor = Color.White;
                            break;
                        case Farben.Farbe.blau:
                            Lv.ForeColor = Color.Yellow;
                            break;
                        case Farben.Farbe.silber:
                            Lv.ForeColor = Color.Black;
                            break;
                        default:
                            break;
                    }
                    break;
                default:
                    // Lists in non-Assistent windows use a fixed light cyan regardless of the
                    // scheme.
                    Lv.BackColor = Color.FromArgb(192, 255, 255);
                    Lv.ForeColor = Color.Black;
                    break;
            }
            if (LBoo_Schriftanpassen)
            {
                Schriftanpassung(Lv, Liste);
            }
        }

        public static void TreeViewAnpassung(TreeView Tv, Boolean LBoo_Schriftanpassen, FormArt frm, FormName Liste)
        {
            switch (frm)
            {
                case FormArt.Assistent:
                    Tv.BackColor = Tablet_Backcolor(frm);
                    switch (GFar_Background_Farbe)
                    {
                        case Farben.Farbe.grau1:
                            Tv.ForeColor = Color.Yellow;
                            break;
                        case Farben.Farbe.grau2:
                            Tv.ForeColor = Color.Yellow;
                            break;
                        case Farben.Farbe.gruen:
                            Tv.ForeColor = Color.White;
                            break;
                        case Farben.Farbe.blau:
                            Tv.ForeColor = Color.Yellow;
                            break;
                        case Farben.Farbe.silber:
                            Tv.ForeColor = Color.Black;
                            break;
                        default:
                            break;
                    }
                    break;
                default:
                    Tv.BackColor = Color.FromArgb(192, 255, 255);
                    Tv.ForeColor = Color.Black;
                    break;
            }
            if (LBoo_Schriftanpassen)
            {
                Schriftanpassung(Tv, Liste);
            }
        }

        public static void ListBoxAnpassung(ListBox lst, Boolean LBoo_Schriftanpassen = true, FormArt frm = FormArt.Standard, BorderStyle LBorderstyle = BorderStyle.None, FormName Liste = FormName.Standard)
        {
            switch (frm)
            {
                case FormArt.Assistent:
                    lst.BackColor = Tablet_Backcolor(frm);
                    switch (GFar_Background_Farbe)
                    {
                        case Farben.Farbe.grau1:
                            lst.ForeColor = Color.Yellow;
                            break;
                        case Farben.Farbe.grau2:
                            lst.ForeColor = Color.Yellow;
                            break;
                        case Farben.Farbe.gruen:
                            lst.ForeColor = Color.White;
                            break;
                        case Farben.Farbe.blau:
                            lst.ForeColor = Color.Yellow;
                            break;
                        case Farben.Farbe.silber:
                            lst.ForeColor = Color.Black;
                            break;
                        default:
                            break;
                    }
                    break;
                default:
                    lst.BackColor = Color.FromArgb(192, 255, 255);
                    lst.ForeColor = Color.Black;
                    break;
            }
            lst.BorderStyle = LBorderstyle;
            if (LBoo_Schriftanpassen)
            {
                Schriftanpassung(lst, Liste);
            }
        }

        /// <summary>
        /// Control overload: MaxLength is not touched. Window types other than Assistent get dim
        /// grey text.
        /// </summary>
        public static void ComboBoxAnpassung(Control cb, FormArt frm)
        {
            switch (frm)
            {
                case FormArt.Assistent:
                    switch (GFar_Background_Farbe)
                    {
                        case Farben.Farbe.grau1:
                            cb.ForeColor = Color.Yellow;
                            break;
                        case Farben.Farbe.grau2:
                            cb.ForeColor = Color.Yellow;
                            break;
                        case Farben.Farbe.gruen:
                            cb.ForeColor = Color.Yellow;
                            break;
                        case Farben.Farbe.blau:
                            cb.ForeColor = Color.Khaki;
                            break;
                        case Farben.Farbe.silber:
                            cb.ForeColor = Color.Black;
                            break;
                        default:
                            break;
                    }
                    break;
                default:
                    cb.ForeColor = Color.DimGray;
                    break;
            }
            cb.BackColor = Tablet_Backcolor(frm);
        }

        /// <summary>
        /// Non-Assistent and option windows get black text here, where the Control overload uses
        /// dim grey. MaxLength is always overwritten with MaxLaenge.
        /// </summary>
        public static void ComboBoxAnpassung(ComboBox cb, FormArt frm, int MaxLaenge)
        {
            switch (frm)
            {
                case FormArt.Assistent:
                    switch (GFar_Background_Farbe)
                    {
                        case Farben.Farbe.grau1:
                            cb.ForeColor = Color.Yellow;
                            break;
                        case Farben.Farbe.grau2:
                            cb.ForeColor = Color.Yellow;
                            break;
                        case Farben.Farbe.gruen:
                            cb.ForeColor = Color.Yellow;
                            break;
                        case Farben.Farbe.blau:
                            cb.ForeColor = Color.Khaki;
                            break;
                        case Farben.Farbe.silber:
                            cb.ForeColor = Color.Black;
                            break;
                        default:
                            break;
                    }
                    break;
                case FormArt.NonAssistent:
                    cb.ForeColor = Color.Black;
                    break;
                case FormArt.Optionsfenster:
                    cb.ForeColor = Color.Black;
                    break;
                default:
                    break;
            }
            cb.BackColor = Tablet_Backcolor(frm);
            cb.MaxLength = MaxLaenge;
        }

        public static void CheckBoxAnpassung(CheckBox cb, FormArt frm)
        {
            // The background is set before the switch so the Optionsfenster branch can override it
            // with its pale yellow.
            cb.BackColor = Tablet_Backcolor(frm);
            switch (frm)
            {
                case FormArt.Assistent:
                    switch (GFar_Background_Farbe)
                    {
                        case Farben.Farbe.grau1:
                            cb.ForeColor = Color.Yellow;
                            break;
                        case Farben.Farbe.grau2:
                            cb.ForeColor = Color.Yellow;
                            break;
                        case Farben.Farbe.gruen:
                            cb.ForeColor = Color.Yellow;
                            break;
                        case Farben.Farbe.blau:
                            cb.ForeColor = Color.Khaki;
                            break;
                        case Farben.Farbe.silber:
                            cb.ForeColor = Color.Black;
                            break;
                        default:
                            break;
                    }
                    break;
                case FormArt.NonAssistent:
                    cb.ForeColor = Color.Black;
                    break;
                case FormArt.Optionsfenster:
                    cb.ForeColor = Color.Black;
                    // Only option windows get this background for check boxes. Every other window
                    // type keeps the colour from Tablet_Backcolor.
                    cb.BackColor = Color.FromArgb(255, 255, 192);
                    break;
                default:
                    break;
            }
        }

        /// <summary>
        /// Label overload: windows other than Assistent get black text. The background is always
        /// made transparent, so the label shows the parent's colour.
        /// </summary>
        public static void LabelAnpassung(Label lb, FormArt frm)
        {
            switch (frm)
            {
                case FormArt.Assistent:
                    switch (GFar_Background_Farbe)
                    {
                        case Farben.Farbe.grau1:
                            lb.ForeColor = Color.White;
                            break;
                        case Farben.Farbe.grau2:
                            lb.ForeColor = Color.White;
                            break;
                        case Farben.Farbe.gruen:
                            lb.ForeColor = Color.Black;
                            break;
                        case Farben.Farbe.blau:
                            lb.ForeColor = Color.Khaki;
                            break;
                        case Farben.Farbe.silber:
                            lb.ForeColor = Color.Black;
                            break;
                        default:
                            break;
                    }
                    break;
                default:
                    lb.ForeColor = Color.Black;
                    break;
            }
            lb.BackColor = Color.Transparent;
        }

        /// <summary>
        /// DateTimePicker backgrounds follow Tablet_Backcolor, so only Assistent windows take the
        /// scheme colour.
        /// </summary>
        public static void DateTimePickerAnpassung(Control dtp, FormArt frm = FormArt.Standard)
        {
            switch (frm)
            {
                case FormArt.Assistent:
                    switch (GFar_Background_Farbe)
                    {
                        case Farben.Farbe.grau1:
                            dtp.ForeColor = Color.White;
                            break;
                        case Farben.Farbe.grau2:
                            dtp.ForeColor = Color.White;
                            break;
                        case Farben.Farbe.gruen:
                            dtp.ForeColor = Color.Black;
                            break;
                        case Farben.Farbe.blau:
                            dtp.ForeColor = Color.Khaki;
                            break;
                        case Farben.Farbe.silber:
                            dtp.ForeColor = Color.Black;
                            break;
                        default:
                            break;
                    }
                    break;
                case FormArt.NonAssistent:
                    dtp.ForeColor = Color.Black;
                    break;
                case FormArt.Optionsfenster:
                    dtp.ForeColor = Color.Black;
                    break;
                default:
                    break;
            }
            dtp.BackColor = Tablet_Backcolor(frm);
        }

        /// <summary>
        /// Control overload used by the container walks. Windows other than Assistent get dim grey
        /// text, while the Label overload above uses black.
        /// </summary>
        public static void LabelAnpassung(Control lb, FormArt frm)
        {
            switch (frm)
            {
                case FormArt.Assistent:
                    switch (GFar_Background_Farbe)
                    {
                        case Farben.Farbe.grau1:
                            lb.ForeColor = Color.White;
                            break;
                        case Farben.Farbe.gruen:
                            lb.ForeColor = Color.Black;
                            break;
                        case Farben.Farbe.blau:
                            lb.ForeColor = Color.Khaki;
                            break;
                        case Farben.Farbe.silber:
                            lb.ForeColor = Color.Black;
                            break;
                        case Farben.Farbe.grau2:
                            lb.ForeColor = Color.White;
                            break;
                        default:
                            break;
                    }
                    break;
                default:
                    lb.ForeColor = Color.DimGray;
                    break;
            }
            lb.BackColor = Color.Transparent;
        }

        public static void LinkLabelAnpassung(Control lb, FormArt frm)
        {
            // This cast throws InvalidCastException for anything that is not a LinkLabel, so only
            // pass LinkLabels.
            LinkLabel lbl = (LinkLabel)lb;
            switch (frm)
            {
                case FormArt.Assistent:
                    switch (GFar_Background_Farbe)
                    {
                        case Farben.Farbe.grau1:
                            lbl.ForeColor = Color.LightBlue;
                            lbl.LinkColor = Color.LightBlue;
                            lbl.VisitedLinkColor = Color.LightBlue;
                            break;
                        case Farben.Farbe.grau2:
                            lbl.ForeColor = Color.LightBlue;
                            lbl.LinkColor = Color.LightBlue;
                            lbl.VisitedLinkColor = Color.LightBlue;
                            break;
                        case Farben.Farbe.gruen:
                            lbl.ForeColor = Color.LightBlue;
                            lbl.LinkColor = Color.LightBlue;
                            lbl.VisitedLinkColor = Color.LightBlue;
                            break;
                        case Farben.Farbe.blau:
                            lbl.ForeColor = Color.Yellow;
                            lbl.LinkColor = Color.Yellow;
                            lbl.VisitedLinkColor = Color.Yellow;
                            break;
                        case Farben.Farbe.silber:
                            lbl.ForeColor = Color.DarkBlue;
                            lbl.LinkColor = Color.DarkBlue;
                            lbl.VisitedLinkColor = Color.DarkBlue;
                            break;
                        default:
                            break;
                    }
                    break;
                default:
                    lbl.ForeColor = Color.DarkBlue;
                    lbl.LinkColor = Color.DarkBlue;
                    lbl.VisitedLinkColor = Color.DarkBlue;
                    break;
            }
            lb.BackColor = Color.Transparent;
        }

        public static void TextBoxAnpassung(TextBox tb, FormArt frm)
        {
            // The checked size is written back into the shared setting, so later callers see the
            // corrected value and the check is a no-op for them.
            FIMANParameter.GStr_SchriftTextboxen.SIZE = SchriftGroessenpruefung(FIMANParameter.GStr_SchriftTextboxen.SIZE);
            Font lFont = new Font(FIMANParameter.GStr_SchriftTextboxen.FONT, FIMANParameter.GStr_SchriftTextboxen.SIZE, FontStyle.Regular);
            tb.Font = lFont;
            // tb is typed TextBox, so this calls the TextBox overload of Tablet_TextBox. That
            // overload also resets MaxLength to 1000 and forces a single-line border.
            Tablet_TextBox(tb, frm);
        }

        public static void TitelAnpassung(Label lblTitel, FormArt frm = FormArt.Standard)
        {
            lblTitel.BackColor = Color.Transparent;
            lblTitel.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(frm);
            lblTitel.Font = FIMANFarben.Tablet_Font_Titel();
        }

        public static void TitelAnpassung(Label lblTitel, Boolean booFarbeAnpassen, FormArt frm)
        {
            // With booFarbeAnpassen false, the label keeps its current fore colour but still gets
            // the transparent background and the title font.
            lblTitel.BackColor = Color.Transparent;
            if (booFarbeAnpassen)
            {
                lblTitel.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(frm);
            }
            lblTitel.Font = FIMANFarben.Tablet_Font_Titel();
        }

        public static void ButtonAnpassung(Button but, FormArt frm = FormArt.Standard, Boolean LBoo_GrafikAnzeigen = true)
        {
            switch (frm)
            {
                case FormArt.Assistent:
                    but.BackgroundImageLayout = ImageLayout.Stretch;
                    but.FlatStyle = FlatStyle.Popup;
                    but.BackColor = Color.DimGray;
                    but.ForeColor = Color.White;
                    break;
                case FormArt.NonAssistent:
                    but.BackgroundImageLayout = ImageLayout.Stretch;
                    but.FlatStyle = FlatStyle.Popup;
                    but.BackColor = Color.White;
                    but.ForeColor = Color.Black;
                    break;
                case FormArt.Optionsfenster:
                    but.BackgroundImageLayout = ImageLayout.Stretch;
                    but.FlatStyle = FlatStyle.Popup;
                    but.BackColor = Color.DimGray;
                    but.ForeColor = Color.White;
                    break;
                // SpecialButton is the only window type with its own button colours here.
                case FormArt.SpecialButton:
                    but.BackgroundImageLayout = ImageLayout.Stretch;
                    but.FlatStyle = FlatStyle.Popup;
                    but.BackColor = Color.DarkGray;
                    but.ForeColor = Color.Yellow;
                    break;
                default:
                    but.BackgroundImageLayout = ImageLayout.Stretch;
                    but.FlatStyle = FlatStyle.Popup;
                    but.BackColor = Color.DimGray;
                    but.ForeColor = Color.White;
                    break;
            }
            if (!LBoo_GrafikAnzeigen)
            {
                // The image is cleared only when graphics are off. When they are on, the button's
                // existing image is left as it is.
                but.Image = null;
            }
        }

        /// <summary>
        /// The TextBoxen font setting is used, not a list font, even though a list name is passed.
        /// The corrected size is written back into the shared setting.
        /// </summary>
        public static void Schriftanpassung(TreeView trv, FormName Liste = FormName.Standard)
        {
            FIMANParameter.GStr_SchriftTextboxen.SIZE = SchriftGroessenpruefung(FIMANParameter.GStr_SchriftTextboxen.SIZE);
            Font lFont = new Font(FIMANParameter.GStr_SchriftTextboxen.FONT, FIMANParameter.GStr_SchriftTextboxen.SIZE, FontStyle.Regular);
            trv.Font = lFont;
        }

        public static void Schriftanpassung(ComboBox ddl)
        {
            FIMANParameter.GStr_SchriftTextboxen.SIZE = SchriftGroessenpruefung(FIMANParameter.GStr_SchriftTextboxen.SIZE);
            Font lFont = new Font(FIMANParameter.GStr_SchriftTextboxen.FONT, FIMANParameter.GStr_SchriftTextboxen.SIZE, FontStyle.Regular);
            ddl.Font = lFont;
        }

        public static void Schriftanpassung(CheckBox cb)
        {
            FIMANParameter.GStr_SchriftTextboxen.SIZE = SchriftGroessenpruefung(FIMANParameter.GStr_SchriftTextboxen.SIZE);
            Font lFont = new Font(FIMANParameter.GStr_SchriftTextboxen.FONT, FIMANParameter.GStr_SchriftTextboxen.SIZE, FontStyle.Regular);
            cb.Font = lFont;
        }

        public static void Schriftanpassung(DateTimePicker dtp)
        {
            FIMANParameter.GStr_SchriftTextboxen.SIZE = SchriftGroessenpruefung(FIMANParameter.GStr_SchriftTextboxen.SIZE);
            Font lFont = new Font(FIMANParameter.GStr_SchriftTextboxen.FONT, FIMANParameter.GStr_SchriftTextboxen.SIZE, FontStyle.Regular);
            dtp.Font = lFont;
        }

        /// <summary>
        /// Grids use the standard list font. The checked size is stored back into that shared
        /// setting.
        /// </summary>
        public static void Schriftanpassung(DataGridView grid)
        {
            FIMANParameter.GStr_SchriftListen_Standard.SIZE = SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_Standard.SIZE);
            Font lFont = new Font(FIMANParameter.GStr_SchriftListen_Standard.FONT, FIMANParameter.GStr_SchriftListen_Standard.SIZE, FontStyle.Regular);
            grid.Font = lFont;
        }
        /// <summary>
        /// Sizes below 4 are replaced by 12, and anything from 4 up is kept. For example 0 or 3.5
        /// becomes 12, while 4 stays 4 and 20 stays 20.
        /// </summary>
        public static float SchriftGroessenpruefung(float LDou_Groesse)
        {
            if (LDou_Groesse < 4)
            {
                LDou_Groesse = 12;
            }
            return LDou_Groesse;
        }

        public static void Schriftanpassung(ListView lv, FormName Liste = FormName.Standard)
        {
            Font lFont = Schriftauswertung(Liste);
            lv.Font = lFont;
        }

        /// <summary>
        /// The font is chosen per list from its own setting, and the size goes through
        /// SchriftGroessenpruefung. Unlike the other font methods, the corrected size is not
        /// written back into the shared setting.
        /// </summary>
        public static Font Schriftauswertung(FormName Liste)
        {
            SCHRIFT FIMANParameter_SCHRIFT = new SCHRIFT();
            switch (Liste)
            {
                case FormName.Standard:
                    FIMANParameter_SCHRIFT.FONT = FIMANParameter.GStr_SchriftListen_Standard.FONT;
                    FIMANParameter_SCHRIFT.SIZE = SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_Standard.SIZE);
                    break;
                case FormName.AufEinenBlick:
                    FIMANParameter_SCHRIFT.FONT = FIMANParameter.GStr_SchriftListen_AufEinenBlick.FONT;
                    FIMANParameter_SCHRIFT.SIZE = SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_AufEinenBlick.SIZE);
                    break;
                case FormName.Saldenliste:
                    FIMANParameter_SCHRIFT.FONT = FIMANParameter.GStr_SchriftListen_Saldenliste.FONT;
                    FIMANParameter_SCHRIFT.SIZE = SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_Saldenliste.SIZE);
                    break;
                case FormName.Kurseverwaltung:
                    FIMANParameter_SCHRIFT.FONT = FIMANParameter.GStr_SchriftListen_Kursverwaltung.FONT;
                    FIMANParameter_SCHRIFT.SIZE = SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_Kursverwaltung.SIZE);
                    break;
                case FormName.BoerseHeute:
                    FIMANParameter_SCHRIFT.FONT = FIMANParameter.GStr_SchriftListen_BoerseHeute.FONT;
                    FIMANParameter_SCHRIFT.SIZE = SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_BoerseHeute.SIZE);
                    break;
                case FormName.Depotverwaltung:
                    FIMANParameter_SCHRIFT.FONT = FIMANParameter.GStr_SchriftListen_Depotverwaltung.FONT;
                    FIMANParameter_SCHRIFT.SIZE = SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_Depotverwaltung.SIZE);
                    break;
                case FormName.Kursliste:
                    FIMANParameter_SCHRIFT.FONT = FIMANParameter.GStr_SchriftListen_Kursliste.FONT;
                    FIMANParameter_SCHRIFT.SIZE = SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_Kursliste.SIZE);
                    break;
                case FormName.Nachrichten:
                    FIMANParameter_SCHRIFT.FONT = FIMANParameter.GStr_SchriftListen_Nachrichten.FONT;
                    FIMANParameter_SCHRIFT.SIZE = SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_Nachrichten.SIZE);
                    break;
                case FormName.Ueberweisungen:
                    FIMANParameter_SCHRIFT.FONT = FIMANParameter.GStr_SchriftListen_Ueberweisungen.FONT;
                    FIMANParameter_SCHRIFT.SIZE = SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_Ueberweisungen.SIZE);
                    break;
                // Unknown list names fall back to the standard list font.
                default:
                    FIMANParameter_SCHRIFT.FONT = FIMANParameter.GStr_SchriftListen_Standard.FONT;
                    FIMANParameter_SCHRIFT.SIZE = SchriftGroessenpruefung(FIMANParameter.GStr_SchriftListen_Standard.SIZE);
                    break;
            }
            // Each call creates a new Font object.
            return new Font(FIMANParameter_SCHRIFT.FONT, FIMANParameter_SCHRIFT.SIZE, FontStyle.Regular);
        }

        public static void Schriftanpassung(ListBox lb, FormName Liste = FormName.Standard)
        {
            Font lFont = Schriftauswertung(Liste);
            lb.Font = lFont;
        }

        public static void Schriftanpassung(NumericUpDown numupdown)
        {
            FIMANParameter.GStr_SchriftTextboxen.SIZE = SchriftGroessenpruefung(FIMANParameter.GStr_SchriftTextboxen.SIZE);
            Font lFont = new Font(FIMANParameter.GStr_SchriftTextboxen.FONT, FIMANParameter.GStr_SchriftTextboxen.SIZE, FontStyle.Regular);
            numupdown.Font = lFont;
        }

        public static void Schriftanpassung(System.Windows.Forms.Button btn)
        {
            FIMANParameter.GStr_SchriftTextboxen.SIZE = SchriftGroessenpruefung(FIMANParameter.GStr_SchriftTextboxen.SIZE);
            Font lFont = new Font(FIMANParameter.GStr_SchriftTextboxen.FONT, FIMANParameter.GStr_SchriftTextboxen.SIZE, FontStyle.Regular);
            btn.Font = lFont;
        }

        public static void Schriftanpassung(RichTextBox rtb)
        {
            FIMANParameter.GStr_SchriftTextboxen.SIZE = SchriftGroessenpruefung(FIMANParameter.GStr_SchriftTextboxen.SIZE);
            Font lFont = new Font(FIMANParameter.GStr_SchriftTextboxen.FONT, FIMANParameter.GStr_SchriftTextboxen.SIZE, FontStyle.Regular);
            rtb.Font = lFont;
        }

        public static void Schriftanpassung(RadioButton rb, FormArt frm)
        {
            FIMANParameter.GStr_SchriftTextboxen.SIZE = SchriftGroessenpruefung(FIMANParameter.GStr_SchriftTextboxen.SIZE);
            Font lFont = new Font(FIMANParameter.GStr_SchriftTextboxen.FONT, FIMANParameter.GStr_SchriftTextboxen.SIZE, FontStyle.Regular);
            rb.Font = lFont;
            // RadioButton is not a Label, so this binds to the Control overload of LabelAnpassung,
            // which also makes the background transparent.
            LabelAnpassung(rb as Control, frm);
        }

        public static void RadioButtonAnpassung(RadioButton rb, FormArt frm)
        {
            FIMANParameter.GStr_SchriftTextboxen.SIZE = SchriftGroessenpruefung(FIMANParameter.GStr_SchriftTextboxen.SIZE);
            Font lFont = new Font(FIMANParameter.GStr_SchriftTextboxen.FONT, FIMANParameter.GStr_SchriftTextboxen.SIZE, FontStyle.Regular);
            rb.Font = lFont;
            // This binds to the Control overload of Tablet_TextBox, so the radio button gets
            // input-field colours rather than label colours, unlike Schriftanpassung(RadioButton).
            Tablet_TextBox(rb as Control, frm);
        }

        public static void TextBoxAnpassung(Control tb, FormArt frm)
        {
            FIMANParameter.GStr_SchriftTextboxen.SIZE = SchriftGroessenpruefung(FIMANParameter.GStr_SchriftTextboxen.SIZE);
            Font lFont = new Font(FIMANParameter.GStr_SchriftTextboxen.FONT, FIMANParameter.GStr_SchriftTextboxen.SIZE, FontStyle.Regular);
            tb.Font = lFont;
            // tb is typed Control here, so the Control overload of Tablet_TextBox is used.
            // MaxLength and BorderStyle are left untouched.
            Tablet_TextBox(tb, frm);
        }

        public static void TabPageAnpassung(TabPage tab, Boolean LBooDesignerHintergrund = false, FormArt frm = FormArt.Standard)
        {
            tab.BackColor = Tablet_Backcolor(frm);
        }

        public static void HintergrundAnpassungControl(Control Page, FormArt frm)
        {
            Page.BackColor = Tablet_Backcolor(frm);
        }

        public static void HintergrundAnpassungForm(Form WindowsForm, FormArt frm = FormArt.Standard)
        {
            // DPI scaling and grow-only sizing are applied along with the colour, so every form
            // passed through here gets them, whatever its designer settings.
            WindowsForm.AutoScaleMode = AutoScaleMode.Dpi;
            WindowsForm.AutoSizeMode = AutoSizeMode.GrowOnly;
            WindowsForm.BackColor = Tablet_Backcolor(frm);
            // This assigns the same Tablet_Backcolor value a second time via the Control path.
            FIMANFarben.HintergrundAnpassungControl(WindowsForm, frm);
        }

        public static void HintergrundAnpassungForm(UserControl WindowsForm, FormArt frm = FormArt.Standard)
        {
            WindowsForm.BackColor = Tablet_Backcolor(frm);
        }

        public static void TabAnpassungen(TabControl tab, FormArt frm = FormArt.Standard)
        {
        }

        /// <summary>
        /// Farbanpassung für untereliegende ComboBoxen mit Abstufung
        /// </summary>
        public static void SchriftanpassungenComboBoxen(Control container, FormArt frm)
        {
            try
            {
                // Controls.Enumerating while only changing colours is fine, but adding or removing
                // child controls in these walks would break the enumeration.
                foreach (Control ctlChild in container.Controls)
                {
                    // ctlChild is typed Control, so this calls ComboBoxAnpassung(Control,
                    // FormArt), which does not change MaxLength.
                    if (ctlChild is ComboBox)
                        ComboBoxAnpassung(ctlChild, frm);

                    if (ctlChild.HasChildren)
                        SchriftanpassungenComboBoxen(ctlChild, frm);
                }
            }
            catch (Exception ex)
            {
                // The error is logged under this method name and rethrown, so a failure deep in
                // the recursion is logged once per nesting level it passes through.
                FIMANLogging.WriteErrorLog("ERROR", "SchriftanpassungenComboBoxen", ex);
                throw;
            }
        }

        /// <summary>
        /// Farbanpassung für untereliegende Labelboxen mit Abstufung
        /// </summary>
        public static void SchriftanpassungenLabel(Control container, FormArt frm)
        {
            try
            {
                foreach (Control ctlChild in container.Controls)
                {
                    // LinkLabels match here too and receive plain label colours, since this walk
                    // has no LinkLabel step.
                    if (ctlChild is Label)
                        LabelAnpassung(ctlChild, frm);

                    if (ctlChild.HasChildren)
                        SchriftanpassungenLabel(ctlChild, frm);
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "SchriftanpassungenLabel", ex);
                throw;
            }
        }

        /// <summary>
        /// Farbanpassung für untereliegende Label-, Combo-, Textboxen mit Abstufung
        /// </summary>
        public static void SchriftanpassungenAlle(Control container, FormArt frm = FormArt.Standard)
        {
            try
            {
                foreach (Control ctlChild in container.Controls)
                {
                    if (ctlChild is TextBox)
                        FIMANFarben.Tablet_TextBox(ctlChild, frm);

                    if (ctlChild is RichTextBox)
                        FIMANFarben.Tablet_TextBox(ctlChild, frm);

                    // This also matches LinkLabel, whose link colours are then set further down.
                    if (ctlChild is Label)
                        FIMANFarben.LabelAnpassung(ctlChild, frm);

                    if (ctlChild is ComboBox)
                        FIMANFarben.ComboBoxAnpassung(ctlChild, frm);

                    // Check boxes and radio buttons are coloured like labels, including a
                    // transparent background.
                    if (ctlChild is CheckBox)
                        FIMANFarben.LabelAnpassung(ctlChild, frm);

                    if (ctlChild is RadioButton)
                        FIMANFarben.LabelAnpassung(ctlChild, frm);

                    if (ctlChild is DateTimePicker)
                        FIMANFarben.DateTimePickerAnpassung(ctlChild, frm);

                    // LinkLabel derives from Label, so LabelAnpassung has already run for it
                    // above. This call must stay after the Label check, so the link colours
                    // overwrite the label colours.
                    if (ctlChild is LinkLabel)
                        FIMANFarben.LinkLabelAnpassung(ctlChild, frm);

                    // A GroupBox gets label colours for its caption. Its children are handled by
                    // the recursion below.
                    if (ctlChild is GroupBox)
                        FIMANFarben.LabelAnpassung(ctlChild, frm);

                    // The recursion goes once per nesting level of containers. Controls already
                    // handled above are still entered if they have children.
                    if (ctlChild.HasChildren)
                        SchriftanpassungenAlle(ctlChild, frm);
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "SchriftanpassungenAlle", ex);
                throw;
            }
        }

        public static void SchriftanpassungenTextBoxen(Control container, FormArt frm)
        {
            try
            {
                foreach (Control ctlChild in container.Controls)
                {
                    // Like the other walks, this uses the Control overload of Tablet_TextBox. A
                    // RichTextBox is not a TextBox and is skipped here.
                    if (ctlChild is TextBox)
                        FIMANFarben.Tablet_TextBox(ctlChild, frm);

                    if (ctlChild.HasChildren)
                        SchriftanpassungenTextBoxen(ctlChild, frm);
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFarben:SchriftanpassungenTextBoxen", ex);
                throw;
            }
        }

        public static int Opacity_auslesen()
        {
            // A constant 100 is returned, and no stored setting is read.
            return 100;
        }
        public static void StatusleisteAnpassung(StatusStrip statusStrip, ToolStripStatusLabel tssInfo, FormArt frm)
        {
            try
            {
                // The status bar takes the window background. On an Assistent window (the scheme's
                // colour) its text has the content colour (Tablet_ForeColor_Inhalt); every other
                // window is white, where it is black, as LabelAnpassung colours their labels.
                Color LCol_statusStrip_Backcolor = FIMANFarben.Tablet_Backcolor(frm);
                Color LCol_ForeColor = frm == FormArt.Assistent ? FIMANFarben.Tablet_ForeColor_Inhalt() : Color.Black;
                statusStrip.BackColor = LCol_statusStrip_Backcolor;
                tssInfo.BackColor = LCol_statusStrip_Backcolor;
                tssInfo.ForeColor = LCol_ForeColor;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFarben:StatusleisteAnpassung", ex);
                throw;
            }
        }

        /// <summary>
        /// Markierung false gives the same backgrounds as Tablet_Backcolor for Assistent.
        /// Markierung true gives a contrasting marking colour per scheme.
        /// </summary>
        public static Color Gitter_Backcolor(bool Markierung)
        {
            // The starting value equals the grau1 unmarked colour. With Markierung true and a
            // value outside the known schemes, this dark colour is returned rather than a marking
            // colour.
            Color LCol_Anzeige_Backcolor = Color.FromArgb(31, 36, 42);
            try
            {
                if (Markierung == false)
                {
                    switch (GFar_Background_Farbe)
                    {
                        case Farben.Farbe.grau1:
                            LCol_Anzeige_Backcolor = Color.FromArgb(31, 36, 42);
                            break;
                        case Farben.Farbe.grau2:
                            LCol_Anzeige_Backcolor = Color.FromArgb(66, 66, 66);
                            break;
                        case Farben.Farbe.gruen:
                            LCol_Anzeige_Backcolor = Color.Green;
                            break;
                        case Farben.Farbe.blau:
                            LCol_Anzeige_Backcolor = Color.FromArgb(36, 9, 49);
                            break;
                        case Farben.Farbe.silber:
                            LCol_Anzeige_Backcolor = Color.White;
                            break;
                        default:
                            break;
                    }
                }
                else
                {
                    switch (GFar_Background_Farbe)
                    {
                        case Farben.Farbe.grau1:
                            LCol_Anzeige_Backcolor = Color.Blue;
                            break;
                        case Farben.Farbe.grau2:
                            LCol_Anzeige_Backcolor = Color.Blue;
                            break;
                        case Farben.Farbe.gruen:
                            LCol_Anzeige_Backcolor = Color.Yellow;
                            break;
                        case Farben.Farbe.blau:
                            LCol_Anzeige_Backcolor = Color.Black;
                            break;
                        case Farben.Farbe.silber:
                            LCol_Anzeige_Backcolor = Color.Yellow;
                            break;
                        default:
                            break;
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFarben:Gitter_Backcolor", ex);
                throw;
            }

            return LCol_Anzeige_Backcolor;
        }

        public static void ChartsAnpassung(Chart chart, FormArt frm, bool LBoo_3D)
        {
            try
            {
                // The chart background follows the window type, while the chart areas follow the
                // scheme.
                chart.BackColor = FIMANFarben.Tablet_Backcolor(frm);

                foreach (var area in chart.ChartAreas)
                {
                    // 3D follows the caller's flag for every area, replacing any designer setting.
                    area.Area3DStyle.Enable3D = LBoo_3D;

                    switch (GFar_Background_Farbe)
                    {
                        case Farben.Farbe.grau1:
                            // chart.BackSecondaryColor is set inside the area loop, so with
                            // several chart areas every pass writes the same value. With no chart
                            // areas it is not set at all.
                            chart.BackSecondaryColor = Color.Black;

                            // Only grau1 forces a black plot area. The other schemes take the
                            // window background from Tablet_Backcolor.
                            area.BackColor = Color.Black;
                            area.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom;
                            area.BackSecondaryColor = Color.Black;
                            area.AxisX.TitleForeColor = Color.White;
                            area.AxisX.LabelStyle.ForeColor = Color.Yellow;
                            area.AxisY.LabelStyle.ForeColor = Color.Yellow;
                            chart.ForeColor = Color.White;
                            // Titles are recoloured once per chart area, so the last area's scheme
                            // value applies.
                            foreach (System.Windows.Forms.DataVisualization.Charting.Title t in chart.Titles)
                            {
                                t.ForeColor = Color.Khaki;
                            }

                            break;
                        case Farben.Farbe.grau2:
                            chart.BackSecondaryColor = Color.DarkGray;

                            area.BackColor = FIMANFarben.Tablet_Backcolor(frm);
                            area.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom;
                            area.BackSecondaryColor = FIMANFarben.Tablet_Backcolor(frm);
                            area.AxisX.TitleForeColor = Color.White;
                            area.AxisX.LabelStyle.ForeColor = Color.Yellow;
                            area.AxisY.LabelStyle.ForeColor = Color.Yellow;
                            chart.ForeColor = Color.White;
                            foreach (System.Windows.Forms.DataVisualization.Charting.Title t in chart.Titles)
                            {
                                t.ForeColor = Color.Khaki;
                            }

                            break;
                        case Farben.Farbe.gruen:
                            chart.BackSecondaryColor = Color.Green;

                            area.BackColor = FIMANFarben.Tablet_Backcolor(frm);
                            area.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom;
                            area.BackSecondaryColor = FIMANFarben.Tablet_Backcolor(frm);
                            area.AxisX.TitleForeColor = Color.White;
                            area.AxisX.LabelStyle.ForeColor = Color.Black;
                            area.AxisY.LabelStyle.ForeColor = Color.Black;
                            chart.ForeColor = Color.White;
                            foreach (System.Windows.Forms.DataVisualization.Charting.Title t in chart.Titles)
                            {
                                t.ForeColor = Color.Khaki;
                            }

                            break;
                        case Farben.Farbe.blau:
                            chart.BackSecondaryColor = FIMANFarben.Tablet_Backcolor(frm);

                            area.BackColor = FIMANFarben.Tablet_Backcolor(frm);
                            area.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom;
                            area.BackSecondaryColor = FIMANFarben.Tablet_Backcolor(frm);
                            area.AxisX.TitleForeColor = Color.White;
                            area.AxisX.LabelStyle.ForeColor = Color.White;
                            area.AxisY.LabelStyle.ForeColor = Color.White;
                            chart.ForeColor = Color.White;
                            foreach (System.Windows.Forms.DataVisualization.Charting.Title t in chart.Titles)
                            {
                                t.ForeColor = Color.Yellow;
                            }

                            break;
                        case Farben.Farbe.silber:
                            chart.BackSecondaryColor = FIMANFarben.Tablet_Backcolor(frm);

                            area.BackColor = FIMANFarben.Tablet_Backcolor(frm);
                            area.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom;
                            area.BackSecondaryColor = FIMANFarben.Tablet_Backcolor(frm);
                            area.AxisX.TitleForeColor = Color.Blue;
                            area.AxisX.LabelStyle.ForeColor = Color.Blue;
                            area.AxisY.LabelStyle.ForeColor = Color.Blue;
                            chart.ForeColor = Color.Black;
                            foreach (System.Windows.Forms.DataVisualization.Charting.Title t in chart.Titles)
                            {
                                t.ForeColor = Color.Blue;
                            }

                            break;
                        default:
                            break;
                    }
                    // This applies to every area whatever the scheme, including values that reach
                    // the default branch.
                    area.AxisX.LabelStyle.IsEndLabelVisible = true;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFarben:ChartsAnpassung", ex);
                throw;
            }
        }
    }
}
