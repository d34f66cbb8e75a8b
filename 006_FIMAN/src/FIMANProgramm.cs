using System;
using System.Windows.Forms;
using System.Data.SqlServerCe;
using System.Data.SqlClient;
using FIMANHelper;

namespace FIMAN
{
    /// <summary>
    /// Holds the details of one available program update: title, version, download address,
    /// executable name and change log.
    /// </summary>
    public class FIMANProgramm
    {
        public string Title { get; set; }
        public string Version { get; set; }
        public string URL { get; set; }
        public string EXE { get; set; }
        public string Changelog { get; set; }
        /// <summary>
        /// Static, so one minimum version is shared by every instance rather than stored per update
        /// entry.
        /// </summary>
        public static string Mindestversion;


    }
}
