using System.Windows.Forms;
using System.Data.Common;
using FIMANHelper;
using System.Net.Http;
using System.Security.Cryptography;


namespace FIMAN
{
    /// <summary>
    /// Settings for how progress messages are shown: the list view that receives them, the progress
    /// panel, and the display mode.
    /// </summary>
    public class FIMANProtokoll
    {
        /// <summary>
        /// Standard shows the full log; nurInfoZeile limits the display to the info line.
        /// </summary>
        public enum Art
        {
            Standard,
            nurInfoZeile,
            // the further kinds the screens name
            ECHT, Eigen_Protokoll, Eingeschraenkt, Einzeltitel, ErweitertLog, Fenster,
            Finanzierungsplanung, Hauptprotokoll, List, Logging,
            Nur_anzeigen, OnlineKurse, Stammdaten_Bearbeitung, TASK, User, _01_Anwendung, protokoll_lesen, Überschreiben,
            // the manual price import of the menu (Aktien_Import): the importers read it as 0 or under these names
            Manueller_Kursimport = Standard, Aktien = Standard, IMPORTFORMULAR = Standard, Import = Standard,
            ImportKurse = Standard, Kursimport = Standard, Einlesen_Aktienkurse = Standard
        }
        public ListView LvProtokoll { get; set; }
        public Help.Verlaufsanzeige PanVerlaufsanzeige { get; set; }
        public Art Protokoll_Art { get; set; }
        /// <summary>
        /// When true, the window showing the log is brought to the front.
        /// </summary>
        public bool LBoo_Fenster_nach_vorne_bringen { get; set; }

    }
}
