using System.IO;
using System.Data.OleDb;
using System.Windows.Forms;

namespace FIMAN
{
    public class FIMANConvertXLSnachCSV
    {
        /// <summary>
        /// Writes the CSV text unchanged. The caller owns the writer and is responsible for
        /// flushing and closing it.
        /// </summary>
        private static void Export(StreamWriter myFile, string csv)
        {
            myFile.Write(csv);
        }

    }
}
