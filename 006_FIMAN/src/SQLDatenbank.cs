/*
 * Holds the settings of one database connection: format, server, instance, login or integrated
 * security, database or file name and path, access type, and two flags. It has no methods.
 */
namespace FIMAN;
using System.Data.SqlClient;
using System.Windows.Forms;
using static FIMAN.ENUM_DB;
public class SQLDatenbank
{
    public DatenbankFormat SQLDatenbankFormat { get; set; }
    public string SQLServerName { get; set; }
    public string SQLServerInstanz { get; set; }
    public string SQLServerUsername { get; set; }
    public string SQLServerUserPW { get; set; }
    public bool SQLServerintegrierteSicherheit { get; set; }
    public bool SQLServerFIMANgefunden { get; set; }
    public string SQLServerDatabaseName { get; set; }
    public string Dateiname { get; set; }
    public string DateiPfad { get; set; }
    public ENUM_DB Zugriffsart { get; set; }
    public bool TabellenAktienVorhanden { get; set; }
}
