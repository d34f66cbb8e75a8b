using ObteNix;
using FIMANHelper;
using System.Data.Common;


using System.Management;
using System.Net.Http;

using System.Windows.Forms;
using System.Windows.Forms.DataVisualization.Charting;

namespace FIMAN
{
    public class FIMANHauptmenue
    {
        public static Form GFor_aktuellesFenster;
        public static bool GBoo_MDIForm_aktiv = false;

        /// <summary>
        /// Holds one flag per ribbon tab, five in all.
        /// </summary>
        public static bool[] GBoo_RibbonTab_unsichtbar = new bool[5];
        public static bool GBoo_RibbonTab_Erststart = true;
    }
}
