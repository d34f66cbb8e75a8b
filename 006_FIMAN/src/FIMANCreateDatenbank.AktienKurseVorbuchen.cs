using System;
using System.Windows.Forms;
using System.Data.SqlClient;
using System.Data.SqlServerCe;

namespace FIMAN
{
    public partial class FIMANCreateDatenbank
    {
        // Erstellung der Datenbanktabelle AKTIEN
        private static string SQL_Text_AKTIEN(SQLDatenbank LSQLServer)
        {
            // Only the three known formats produce a column list. Any other format returns just
            // "CREATE TABLE AKTIEN ", which the database rejects when it is executed. The check
            // methods only call this for those three formats.
            string Ergebnis = null;
            Ergebnis = "CREATE TABLE AKTIEN ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                // SQL Server Compact gets the Unicode types (nVARCHAR, nTEXT). The server branch
                // below uses VARCHAR and TEXT instead. Column names, order and lengths must stay
                // identical in both branches, because the same table is read and written whatever
                // the format.
                case DatenbankFormat.SQLCompact_5:
                    // Every column is NOT NULL and none has a default, so each INSERT into AKTIEN
                    // must supply a value for every column, using "" or 0 where nothing is known.
                    Ergebnis += "(NR INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    Ergebnis += "AKTIE                nVARCHAR(40) NOT NULL,";
                    Ergebnis += "LOGO                 nTEXT NOT NULL,";
                    Ergebnis += "INFO                 nVARCHAR(200) NOT NULL,";
                    Ergebnis += "NENNWERT             FLOAT NOT NULL,";
                    Ergebnis += "AKTIENART            FLOAT NOT NULL,";
                    Ergebnis += "KURSWERT             FLOAT NOT NULL,";
                    // Date columns in this table are FLOAT, not DATETIME. Code that reads or
                    // writes them must use the same numeric form as the rest of the program.
                    Ergebnis += "KURSDATUM            FLOAT NOT NULL,";
                    Ergebnis += "AUSSCHÜTTUNG         FLOAT NOT NULL,";
                    Ergebnis += "AUSSCHDATUM          FLOAT NOT NULL,";
                    Ergebnis += "TICKER               nVARCHAR(20) NOT NULL,";
                    Ergebnis += "NAME2                nVARCHAR(20) NOT NULL,";
                    Ergebnis += "KENNNR               nVARCHAR(20) NOT NULL,";
                    Ergebnis += "MAX52                FLOAT NOT NULL,";
                    Ergebnis += "DATUM_MAX            FLOAT NOT NULL,";
                    Ergebnis += "MIN52                FLOAT NOT NULL,";
                    Ergebnis += "DATUM_MIN            FLOAT NOT NULL,";
                    Ergebnis += "SEGMENT              nVARCHAR(20) NOT NULL,";
                    Ergebnis += "GEB_K_PAUSCHAL       FLOAT NOT NULL,";
                    Ergebnis += "GEB_K_BANKPROVISION  FLOAT NOT NULL,";
                    Ergebnis += "GEB_K_CLEARING       FLOAT NOT NULL,";
                    Ergebnis += "GEB_K_COURTAGE       FLOAT NOT NULL,";
                    Ergebnis += "GEB_V_PAUSCHAL       FLOAT NOT NULL,";
                    Ergebnis += "GEB_V_BANKPROVISION  FLOAT NOT NULL,";
                    Ergebnis += "GEB_V_CLEARING       FLOAT NOT NULL,";
                    Ergebnis += "GEB_V_COURTAGE       FLOAT NOT NULL,";
                    Ergebnis += "TICKER2              nVARCHAR(20) NOT NULL,";
                    Ergebnis += "SUCHNAME             nVARCHAR(20) NOT NULL,";
                    Ergebnis += "SPLITTINGFAKTOR      FLOAT NOT NULL,";
                    Ergebnis += "ANMERKUNGEN          nTEXT NOT NULL,";
                    Ergebnis += "VIDEOTEXT_UPDATE     INT NOT NULL,";
                    Ergebnis += "VT_SENDER            nVARCHAR(10) NOT NULL,";
                    Ergebnis += "VT_SEITE             INT NOT NULL,";
                    Ergebnis += "VT_UNTERSEITE        INT NOT NULL,";
                    Ergebnis += "VT_ZEILE             INT NOT NULL,";
                    Ergebnis += "VT_SPALTE            INT NOT NULL,";
                    Ergebnis += "VT_LAENGE            INT NOT NULL,";
                    Ergebnis += "VT_UHRZEIT           nVARCHAR(5) NOT NULL,";
                    Ergebnis += "VT_UHRZEIT_ENDE      nVARCHAR(5) NOT NULL,";
                    Ergebnis += "VT_RESERVE1          nVARCHAR(40) NOT NULL,";
                    Ergebnis += "VT_KONTROLL_TEXT     nVARCHAR(10) NOT NULL,";
                    Ergebnis += "VT_UHRZEIT_DB_BEGINN nVARCHAR(5) NOT NULL,";
                    Ergebnis += "VT_UHRZEIT_DB_ENDE   nVARCHAR(5) NOT NULL,";
                    Ergebnis += "ISIN                 nVARCHAR(30) NOT NULL,";
                    Ergebnis += "SEGMENT2             nVARCHAR(20) NOT NULL,";
                    Ergebnis += "SEGMENT3             nVARCHAR(20) NOT NULL,";
                    Ergebnis += "AKTIENTYP            nVARCHAR(20) NOT NULL,";
                    Ergebnis += "BRANCHE              nVARCHAR(20) NOT NULL,";
                    Ergebnis += "WAEHRUNG             nVARCHAR(3) NOT NULL,";
                    Ergebnis += "DIVIDENDE            nVARCHAR(15) NOT NULL,";
                    Ergebnis += "GEWINN               nVARCHAR(15) NOT NULL,";
                    Ergebnis += "CASHFLOW             nVARCHAR(15) NOT NULL,";
                    Ergebnis += "STAMMKAPITAL         nVARCHAR(15) NOT NULL,";
                    Ergebnis += "STREUBESITZ          nVARCHAR(15) NOT NULL,";
                    Ergebnis += "NEUEMISSION          nVARCHAR(10) NOT NULL,";
                    Ergebnis += "HVLAST               nVARCHAR(10) NOT NULL,";
                    Ergebnis += "HVNEXT               nVARCHAR(10) NOT NULL,";
                    Ergebnis += "WKNBASIS             nVARCHAR(20) NOT NULL,";
                    Ergebnis += "AUSGABEAUFSCHLAG     nVARCHAR(5) NOT NULL,";
                    Ergebnis += "INVENTARWERT         nVARCHAR(15) NOT NULL,";
                    Ergebnis += "EMISSIONSJAHR        nVARCHAR(10) NOT NULL,";
                    Ergebnis += "EMISSIONSPREIS       nVARCHAR(15) NOT NULL,";
                    Ergebnis += "EMISSIONSTAG         nVARCHAR(10) NOT NULL,";
                    Ergebnis += "EMISSIONSKAPITAL     nVARCHAR(15) NOT NULL,";
                    Ergebnis += "USKUERZEL            nVARCHAR(20) NOT NULL,";
                    Ergebnis += "WWW                  nVARCHAR(40) NOT NULL,";
                    Ergebnis += "BOERSENSTART         nVARCHAR(10) NOT NULL,";
                    Ergebnis += "LETZTERHANDELSTAG    nVARCHAR(10) NOT NULL,";
                    Ergebnis += "NETTOKONZERNUMSATZ   nVARCHAR(15) NOT NULL,";
                    Ergebnis += "BUCHWERT             nVARCHAR(15) NOT NULL,";
                    Ergebnis += "MARKTKAPITALISIERUNG nVARCHAR(15) NOT NULL,";
                    Ergebnis += "BOERSENWERT          nVARCHAR(15) NOT NULL,";
                    Ergebnis += "KURSWERT2            FLOAT NOT NULL,";
                    Ergebnis += "KURSDATUM2           FLOAT NOT NULL,";
                    Ergebnis += "ZUSCHL_KAUF          nVARCHAR(20) NOT NULL,";
                    Ergebnis += "ZUSCHL_VERW          nVARCHAR(20) NOT NULL,";
                    Ergebnis += "KENNUNG              INT NOT NULL,";
                    Ergebnis += "SPEKULATION          nVARCHAR(30) NOT NULL,";
                    Ergebnis += "UMSATZTEXT           nVARCHAR(100) NOT NULL,";
                    Ergebnis += "KURSPFLEGEDATUM      FLOAT NOT NULL,";
                    Ergebnis += "LOESCHSCHUTZ         INT NOT NULL)";
                    break;
                // Both server formats share one definition. A new server format needs its own case
                // label here, or it falls through to the header-only string.
                case DatenbankFormat.SQLServer2008_10:
                case DatenbankFormat.SQLServer2010_10:
                    Ergebnis += "(NR INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    Ergebnis += "AKTIE                VARCHAR(40) NOT NULL,";
                    Ergebnis += "LOGO                 TEXT NOT NULL,";
                    Ergebnis += "INFO                 VARCHAR(200) NOT NULL,";
                    Ergebnis += "NENNWERT             FLOAT NOT NULL,";
                    Ergebnis += "AKTIENART            FLOAT NOT NULL,";
                    Ergebnis += "KURSWERT             FLOAT NOT NULL,";
                    Ergebnis += "KURSDATUM            FLOAT NOT NULL,";
                    Ergebnis += "AUSSCHÜTTUNG         FLOAT NOT NULL,";
                    Ergebnis += "AUSSCHDATUM          FLOAT NOT NULL,";
                    Ergebnis += "TICKER               VARCHAR(20) NOT NULL,";
                    Ergebnis += "NAME2                VARCHAR(20) NOT NULL,";
                    Ergebnis += "KENNNR               VARCHAR(20) NOT NULL,";
                    Ergebnis += "MAX52                FLOAT NOT NULL,";
                    Ergebnis += "DATUM_MAX            FLOAT NOT NULL,";
                    Ergebnis += "MIN52                FLOAT NOT NULL,";
                    Ergebnis += "DATUM_MIN            FLOAT NOT NULL,";
                    Ergebnis += "SEGMENT              VARCHAR(20) NOT NULL,";
                    Ergebnis += "GEB_K_PAUSCHAL       FLOAT NOT NULL,";
                    Ergebnis += "GEB_K_BANKPROVISION  FLOAT NOT NULL,";
                    Ergebnis += "GEB_K_CLEARING       FLOAT NOT NULL,";
                    Ergebnis += "GEB_K_COURTAGE       FLOAT NOT NULL,";
                    Ergebnis += "GEB_V_PAUSCHAL       FLOAT NOT NULL,";
                    Ergebnis += "GEB_V_BANKPROVISION  FLOAT NOT NULL,";
                    Ergebnis += "GEB_V_CLEARING       FLOAT NOT NULL,";
                    Ergebnis += "GEB_V_COURTAGE       FLOAT NOT NULL,";
                    Ergebnis += "TICKER2              VARCHAR(20) NOT NULL,";
                    Ergebnis += "SUCHNAME             VARCHAR(20) NOT NULL,";
                    Ergebnis += "SPLITTINGFAKTOR      FLOAT NOT NULL,";
                    Ergebnis += "ANMERKUNGEN          TEXT NOT NULL,";
                    Ergebnis += "VIDEOTEXT_UPDATE     INT NOT NULL,";
                    Ergebnis += "VT_SENDER            VARCHAR(10) NOT NULL,";
                    Ergebnis += "VT_SEITE             INT NOT NULL,";
                    Ergebnis += "VT_UNTERSEITE        INT NOT NULL,";
                    Ergebnis += "VT_ZEILE             INT NOT NULL,";
                    Ergebnis += "VT_SPALTE            INT NOT NULL,";
                    Ergebnis += "VT_LAENGE            INT NOT NULL,";
                    Ergebnis += "VT_UHRZEIT           VARCHAR(5) NOT NULL,";
                    Ergebnis += "VT_UHRZEIT_ENDE      VARCHAR(5) NOT NULL,";
                    Ergebnis += "VT_RESERVE1          VARCHAR(40) NOT NULL,";
                    Ergebnis += "VT_KONTROLL_TEXT     VARCHAR(10) NOT NULL,";
                    Ergebnis += "VT_UHRZEIT_DB_BEGINN VARCHAR(5) NOT NULL,";
                    Ergebnis += "VT_UHRZEIT_DB_ENDE   VARCHAR(5) NOT NULL,";
                    Ergebnis += "ISIN                 VARCHAR(30) NOT NULL,";
                    Ergebnis += "SEGMENT2             VARCHAR(20) NOT NULL,";
                    Ergebnis += "SEGMENT3             VARCHAR(20) NOT NULL,";
                    Ergebnis += "AKTIENTYP            VARCHAR(20) NOT NULL,";
                    Ergebnis += "BRANCHE              VARCHAR(20) NOT NULL,";
                    Ergebnis += "WAEHRUNG             VARCHAR(3) NOT NULL,";
                    Ergebnis += "DIVIDENDE            VARCHAR(15) NOT NULL,";
                    Ergebnis += "GEWINN               VARCHAR(15) NOT NULL,";
                    Ergebnis += "CASHFLOW             VARCHAR(15) NOT NULL,";
                    Ergebnis += "STAMMKAPITAL         VARCHAR(15) NOT NULL,";
                    Ergebnis += "STREUBESITZ          VARCHAR(15) NOT NULL,";
                    Ergebnis += "NEUEMISSION          VARCHAR(10) NOT NULL,";
                    Ergebnis += "HVLAST               VARCHAR(10) NOT NULL,";
                    Ergebnis += "HVNEXT               VARCHAR(10) NOT NULL,";
                    Ergebnis += "WKNBASIS             VARCHAR(20) NOT NULL,";
                    Ergebnis += "AUSGABEAUFSCHLAG     VARCHAR(5) NOT NULL,";
                    Ergebnis += "INVENTARWERT         VARCHAR(15) NOT NULL,";
                    Ergebnis += "EMISSIONSJAHR        VARCHAR(10) NOT NULL,";
                    Ergebnis += "EMISSIONSPREIS       VARCHAR(15) NOT NULL,";
                    Ergebnis += "EMISSIONSTAG         VARCHAR(10) NOT NULL,";
                    Ergebnis += "EMISSIONSKAPITAL     VARCHAR(15) NOT NULL,";
                    Ergebnis += "USKUERZEL            VARCHAR(20) NOT NULL,";
                    Ergebnis += "WWW                  VARCHAR(40) NOT NULL,";
                    Ergebnis += "BOERSENSTART         VARCHAR(10) NOT NULL,";
                    Ergebnis += "LETZTERHANDELSTAG    VARCHAR(10) NOT NULL,";
                    Ergebnis += "NETTOKONZERNUMSATZ   VARCHAR(15) NOT NULL,";
                    Ergebnis += "BUCHWERT             VARCHAR(15) NOT NULL,";
                    Ergebnis += "MARKTKAPITALISIERUNG VARCHAR(15) NOT NULL,";
                    Ergebnis += "BOERSENWERT          VARCHAR(15) NOT NULL,";
                    Ergebnis += "KURSWERT2            FLOAT NOT NULL,";
                    Ergebnis += "KURSDATUM2           FLOAT NOT NULL,";
                    Ergebnis += "ZUSCHL_KAUF          VARCHAR(20) NOT NULL,";
                    Ergebnis += "ZUSCHL_VERW          VARCHAR(20) NOT NULL,";
                    Ergebnis += "KENNUNG              INT NOT NULL,";
                    Ergebnis += "SPEKULATION          VARCHAR(30) NOT NULL,";
                    Ergebnis += "UMSATZTEXT           VARCHAR(100) NOT NULL,";
                    Ergebnis += "KURSPFLEGEDATUM      FLOAT NOT NULL,";
                    Ergebnis += "LOESCHSCHUTZ         INT NOT NULL)";
                    break;
            }
            return Ergebnis;
        }

        // Erstellung der Datenbanktabelle AKTIEN
        private static bool Tabelle_AKTIEN_SQL(SqlCommand MySQLDbCommand, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Returns true only when this call created the table. It returns false when the table
            // already existed.
            bool Ergebnis = false;
            // Existence is checked here as well as in the caller, so this method can be called on
            // its own without failing on an existing table.
            if (!FIMANDatenbank.TabelleExist("AKTIEN", LSQLServer))
            {
                try
                {
                    MySQLDbCommand.CommandText = SQL_Text_AKTIEN(LSQLServer);
                    MySQLDbCommand.ExecuteNonQuery();
                    Ergebnis = true;
                }
                catch (Exception ex)
                {
                    // The error is logged and then rethrown, so the caller still sees the failure.
                    // The result is never false because of an error.
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIEN_SQL", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(MySQLDbCommand);
                }
            }
            return Ergebnis;
        }

        private static bool Datenbank_TabellenCheck_AKTIEN(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Starts as true, so a table that already exists reports success. It becomes false
            // only if a create method returns false.
            bool Ergebnis = true;
            try
            {
                // The switch handles only the server formats. The Compact case is left empty
                // because the check after the switch handles it. Each format therefore reaches
                // exactly one create path.
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLCompact_5:
                        break;
                    case DatenbankFormat.SQLServer2008_10:
                    case DatenbankFormat.SQLServer2010_10:
                        if (!FIMANDatenbank.TabelleExist("AKTIEN", LSQLServer))
                        {
                            // The command comes from a server connection opened for this call. It
                            // is passed straight into the create method.
                            Ergebnis = Tabelle_AKTIEN_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer, LMandant);
                        }
                        break;
                }
                // Compact needs an SqlCeCommand rather than an SqlCommand, so it cannot share the
                // server call above.
                if (DatenbankFormat.SQLCompact_5 == LSQLServer.SQLDatenbankFormat)
                {
                    if (!FIMANDatenbank.TabelleExist("AKTIEN", LSQLServer))
                    {
                        Ergebnis = Tabelle_AKTIEN_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer, LMandant);
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_AKTIEN", ex);
                throw;
            }
            return Ergebnis;
        }

        private static bool Datenbank_TabellenCheck_FiBuMonatsabschlussGesamtSummen(SQLDatenbank LSQLServer)
        {
            // Same pattern as the AKTIEN check: true when the table already exists, and create
            // errors are logged and rethrown.
            bool Ergebnis = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLCompact_5:
                        break;
                    case DatenbankFormat.SQLServer2008_10:
                    case DatenbankFormat.SQLServer2010_10:
                        if (!FIMANDatenbank.TabelleExist("FiBuMonatsabschlussGesamtSummen", LSQLServer))
                        {
                            Ergebnis = Tabelle_FiBuMonatsabschlussGesamtSummen_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }
                        break;
                }
                if (DatenbankFormat.SQLCompact_5 == LSQLServer.SQLDatenbankFormat)
                {
                    if (!FIMANDatenbank.TabelleExist("FiBuMonatsabschlussGesamtSummen", LSQLServer))
                    {
                        Ergebnis = Tabelle_FiBuMonatsabschlussGesamtSummen_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_FiBuMonatsabschlussGesamtSummen", ex);
                throw;
            }
            return Ergebnis;
        }

        // Erstellung der Datenbanktabelle FiBuMonatsabschlussGesamtSummen
        private static bool Tabelle_FiBuMonatsabschlussGesamtSummen_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            // True only if the table was created by this call.
            bool Ergebnis = false;
            try
            {
                if (!FIMANDatenbank.TabelleExist("FiBuMonatsabschlussGesamtSummen", LSQLServer))
                {
                    // The DDL text comes from the shared builder, which is also used for the
                    // server format.
                    cmd.CommandText = SQL_Text_FiBuMonatsabschlussGesamtSummen(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Ergebnis = true;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FiBuMonatsabschlussGesamtSummen_SqlCe", ex);
                throw;
            }
            finally
            {
                // Runs on success, on an existing table and on an exception, so the connection
                // behind cmd is closed on every path.
                FIMANDatenbank.CloseDB(cmd);
            }
            return Ergebnis;
        }

        // Erstellung der Datenbanktabelle FiBuMonatsabschlussSummen
        private static bool Tabelle_FiBuMonatsabschlussSummen_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            // Same pattern as the GesamtSummen method: create only if missing, log and rethrow
            // errors, close in finally.
            bool Ergebnis = false;
            try
            {
                if (!FIMANDatenbank.TabelleExist("FiBuMonatsabschlussSummen", LSQLServer))
                {
                    cmd.CommandText = SQL_Text_FiBuMonatsabschlussSummen(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Ergebnis = true;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FiBuMonatsabschlussSummen_SqlCe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return Ergebnis;
        }

        private static bool Datenbank_TabellenCheck_Vorbuchen(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // True when Vorbuchen already exists. On the server path, the create method also
            // inserts the default entry.
            bool Ergebnis = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLCompact_5:
                        break;
                    case DatenbankFormat.SQLServer2008_10:
                    case DatenbankFormat.SQLServer2010_10:
                        if (!FIMANDatenbank.TabelleExist("Vorbuchen", LSQLServer))
                        {
                            Ergebnis = Tabelle_Vorbuchen_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer, LMandant);
                        }
                        break;
                }
                if (DatenbankFormat.SQLCompact_5 == LSQLServer.SQLDatenbankFormat)
                {
                    if (!FIMANDatenbank.TabelleExist("Vorbuchen", LSQLServer))
                    {
                        // On the Compact path the table is created without the default "- keine -"
                        // entry, because Tabelle_Vorbuchen_SqlCe never calls
                        // Vorbuchungen_GrundFestlegen.
                        Ergebnis = Tabelle_Vorbuchen_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_Vorbuchen", ex);
                throw;
            }
            return Ergebnis;
        }

        /// <summary>
        /// Inserts the "- keine -" pre-defined booking through the normal FIMANVorbuchen.Add path.
        /// It must run only after the Vorbuchen table exists.
        /// </summary>
        private static void Vorbuchungen_GrundFestlegen(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                // The balancing accounts are set to "" rather than left null, because
                // Konto_Soll_Ausgleich and Konto_Haben_Ausgleich are NOT NULL columns.
                FIMANVorbuchen MyVorbuchung = new FIMANVorbuchen
                {
                    Text1 = "- keine -",
                    Bezeichnung = "- keine -",
                    Konto_Soll_Ausgleich = "",
                    Konto_Haben_Ausgleich = ""
                };

                // Add runs on its own connection from LSQLServer, not on the cmd of the caller.
                MyVorbuchung.Add(LSQLServer, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Vorbuchungen_GrundFestlegen", ex);
                throw;
            }
        }

        // Erstellung der Datenbanktabelle Vorbuchen
        private static bool Tabelle_Vorbuchen_SQL(SqlCommand cmd, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // This method does not check for the table itself. It relies on the caller having
            // checked that Vorbuchen is missing, so the default row is inserted only once, right
            // after the table is created.
            bool Ergebnis = false;
            try
            {
                // The table must be created before the default entry is inserted. Reversing these
                // steps makes the insert fail.
                cmd.CommandText = SQL_Text_Vorbuchen(LSQLServer);
                cmd.ExecuteNonQuery();
                // Set before the default insert. If that insert throws, the exception propagates
                // and this value is never returned.
                Ergebnis = true;
                Vorbuchungen_GrundFestlegen(LSQLServer, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Vorbuchen_SQL", ex);
                throw;
            }
            finally
            {
                // Closes the connection even if creating the table or inserting the default entry
                // fails.
                FIMANDatenbank.CloseDB(cmd);
            }
            return Ergebnis;
        }

        /// <summary>
        /// One definition serves all three formats, because NVARCHAR and DATETIME are valid on both
        /// SQL Server and SQL Server Compact.
        /// </summary>
        private static string SQL_Text_Vorbuchen(SQLDatenbank LSQLServer)
        {
            string Ergebnis = null;
            // The table name is in brackets here. The other builders in this file use bare names.
            Ergebnis = "CREATE TABLE [Vorbuchen] ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLCompact_5:
                case DatenbankFormat.SQLServer2008_10:
                case DatenbankFormat.SQLServer2010_10:
                    Ergebnis += "(NR                          INT IDENTITY(1,1) PRIMARY KEY Not NULL,";
                    Ergebnis += "Bezeichnung                  NVARCHAR(250) Not NULL,";
                    // Unlike the AKTIEN tables, this table stores its date as DATETIME.
                    Ergebnis += "Datum                        DATETIME Not NULL,";
                    Ergebnis += "Konto_Soll                   NVARCHAR(15) Not NULL,";
                    Ergebnis += "Konto_Haben                  NVARCHAR(15) Not NULL,";
                    Ergebnis += "Kategorie_Soll               INT Not NULL,";
                    Ergebnis += "Kategorie_Haben              INT Not NULL,";
                    Ergebnis += "Betrag                       FLOAT Not NULL,";
                    Ergebnis += "Text1                        NVARCHAR(250) Not NULL,";
                    Ergebnis += "Text2                        NVARCHAR(250) Not NULL,";
                    Ergebnis += "Text3                        NVARCHAR(250) Not NULL,";
                    Ergebnis += "Kontenart_Gliederung_Einfach INT Not NULL,";
                    Ergebnis += "Steuerkennung                INT Not NULL,";
                    Ergebnis += "Kontenart_Gliederung_Komplex INT Not NULL,";
                    // 15.ToString() yields "15", so the column is NVARCHAR(15), the same width as
                    // Konto_Soll and Konto_Haben. Account numbers copied between these columns
                    // therefore fit without truncation.
                    Ergebnis += "Konto_Soll_Ausgleich         NVARCHAR(" + 15.ToString() + ") Not NULL,";
                    Ergebnis += "Konto_Haben_Ausgleich        NVARCHAR(" + 15.ToString() + ") Not NULL,";
                    Ergebnis += "Waehrung                     NVARCHAR(3) Not NULL,";
                    Ergebnis += "Adresse_Schluessel           INT Not NULL,";
                    Ergebnis += "Kostenart                    INT Not NULL,";
                    Ergebnis += "Ausgabeart                   INT Not NULL,";
                    Ergebnis += "Objekt                       INT Not NULL,";
                    Ergebnis += "Steuerrelevanz               INT Not NULL,";
                    Ergebnis += "SteuerrelevanzKategorie      NVARCHAR(250) Not NULL,";
                    // The last column closes the parenthesis and has no trailing comma. Any column
                    // added after it must move the ")".
                    Ergebnis += "Mwst                         INT Not NULL)";
                    break;
            }
            return Ergebnis;
        }

        private static bool Tabelle_Vorbuchen_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            // True only if this call created the table. No default booking is inserted here.
            bool Ergebnis = false;
            try
            {
                if (!FIMANDatenbank.TabelleExist("Vorbuchen", LSQLServer))
                {
                    cmd.CommandText = SQL_Text_Vorbuchen(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Ergebnis = true;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Vorbuchen_SqlCe", ex);
                throw;
            }
            finally
            {
                // Runs on every path, including when the table already existed and nothing was
                // executed.
                FIMANDatenbank.CloseDB(cmd);
            }
            return Ergebnis;
        }

        // Erstellung der Datenbanktabelle AKTIEN_VERKNUEPFUNGEN
        private static bool Tabelle_AKTIEN_VERKNUEPFUNGEN_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            // The existence check is outside the try block, so when the table is present nothing
            // is executed. In that case cmd is not closed here.
            bool Ergebnis = false;
            if (!FIMANDatenbank.TabelleExist("AKTIEN_VERKNUEPFUNGEN", LSQLServer)) // Wenn noch nicht im FIMAN sind, dann jetzt eingeben
            {
                try
                {
                    // The DDL text comes from SQL_Text_AKTIEN_VERKNUEPFUNGEN, which is passed the
                    // current format.
                    cmd.CommandText = SQL_Text_AKTIEN_VERKNUEPFUNGEN(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Ergebnis = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIEN_VERKNUEPFUNGEN_SqlCe", ex);
                    throw;
                }
                finally
                {
                    // Closes only when a create was attempted, whether it succeeded or failed.
                    FIMANDatenbank.CloseDB(cmd);
                }
            }
            return Ergebnis;
        }

        // Erstellung der Datenbanktabelle AKTIEN_VERBINDUNGEN
        private static bool Tabelle_AKTIEN_VERBINDUNGEN_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            // Same layout as AKTIEN_VERKNUEPFUNGEN: the check is outside the try block, and cmd is
            // closed only after a create attempt.
            bool Ergebnis = false;
            if (!FIMANDatenbank.TabelleExist("AKTIEN_VERBINDUNGEN", LSQLServer)) // Wenn noch nicht im FIMAN sind, dann jetzt eingeben
            {
                try
                {
                    cmd.CommandText = SQL_Text_AKTIEN_VERBINDUNGEN(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Ergebnis = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIEN_VERBINDUNGEN_SqlCe", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd);
                }
            }
            return Ergebnis;
        }


        // Erstellung der Datenbanktabelle AKTIENKURSE
        private static string SQL_Text_AKTIENKURSE(SQLDatenbank LSQLServer)
        {
            // As with AKTIEN, an unknown format leaves only the header, which the database
            // rejects.
            string Ergebnis = null;
            Ergebnis = "CREATE TABLE AKTIENKURSE ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLCompact_5:
                    // The Compact branch uses nVARCHAR. The server branch uses VARCHAR with the
                    // same lengths. Both branches must keep the same columns in the same order.
                    Ergebnis += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    Ergebnis += "AKTIENFIRMA      nVARCHAR(40) NOT NULL,";
                    Ergebnis += "PROVIDER         nVARCHAR(40) NOT NULL,";
                    Ergebnis += "INFO             nVARCHAR(40) NOT NULL,";
                    Ergebnis += "KURS             FLOAT NOT NULL,";
                    // DATUM is FLOAT, so it must be written in the same numeric date form as the
                    // date columns in AKTIEN.
                    Ergebnis += "DATUM            FLOAT NOT NULL,";
                    Ergebnis += "ERSATZ1          nVARCHAR(40) NOT NULL,";
                    Ergebnis += "ERSATZ2          nVARCHAR(40) NOT NULL,";
                    Ergebnis += "UMSATZ           FLOAT NOT NULL,";
                    Ergebnis += "SPLITTINGFAKTOR  FLOAT NOT NULL,";
                    Ergebnis += "KURSOPEN         FLOAT NOT NULL,";
                    Ergebnis += "KURSHIGH         FLOAT NOT NULL,";
                    Ergebnis += "KURSLOW          FLOAT NOT NULL)";
                    break;
                case DatenbankFormat.SQLServer2008_10:
                case DatenbankFormat.SQLServer2010_10:
                    Ergebnis += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    Ergebnis += "AKTIENFIRMA      VARCHAR(40) NOT NULL,";
                    Ergebnis += "PROVIDER         VARCHAR(40) NOT NULL,";
                    Ergebnis += "INFO             VARCHAR(40) NOT NULL,";
                    Ergebnis += "KURS             FLOAT NOT NULL,";
                    Ergebnis += "DATUM            FLOAT NOT NULL,";
                    Ergebnis += "ERSATZ1          VARCHAR(40) NOT NULL,";
                    Ergebnis += "ERSATZ2          VARCHAR(40) NOT NULL,";
                    Ergebnis += "UMSATZ           FLOAT NOT NULL,";
                    Ergebnis += "SPLITTINGFAKTOR  FLOAT NOT NULL,";
                    Ergebnis += "KURSOPEN         FLOAT NOT NULL,";
                    Ergebnis += "KURSHIGH         FLOAT NOT NULL,";
                    Ergebnis += "KURSLOW          FLOAT NOT NULL)";
                    break;
            }
            return Ergebnis;
        }

        // Erstellung der Datenbanktabelle AKTIENKURSE
        private static bool Tabelle_AKTIENKURSE_SQL(SqlCommand cmd, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // True only if this call created the table. False means it already existed.
            bool Ergebnis = false;
            if (!FIMANDatenbank.TabelleExist("AKTIENKURSE", LSQLServer)) // Wenn noch nicht im FIMAN sind, dann jetzt eingeben
            {
                try
                {
                    cmd.CommandText = SQL_Text_AKTIENKURSE(LSQLServer);
                    // The timeout comes from the client settings and is applied before execution.
                    // Only the server path sets it.
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    cmd.ExecuteNonQuery();
                    Ergebnis = true;
                }
                catch (Exception ex)
                {
                    // Logged and rethrown, so the caller sees the failure.
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIENKURSE_SQL", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd);
                }
            }
            return Ergebnis;
        }

        private static bool Datenbank_TabellenCheck_AKTIENKURSE(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // True when AKTIENKURSE already exists. Errors from either create path are logged here
            // again and rethrown.
            bool Ergebnis = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLCompact_5:
                        break;
                    case DatenbankFormat.SQLServer2008_10:
                    case DatenbankFormat.SQLServer2010_10:
                        if (!FIMANDatenbank.TabelleExist("AKTIENKURSE", LSQLServer))
                        {
                            Ergebnis = Tabelle_AKTIENKURSE_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer, LMandant);
                        }
                        break;
                }
                if (DatenbankFormat.SQLCompact_5 == LSQLServer.SQLDatenbankFormat)
                {
                    if (!FIMANDatenbank.TabelleExist("AKTIENKURSE", LSQLServer))
                    {
                        // The Compact path goes through the SqlCe variant, which does not apply
                        // the client timeout.
                        Ergebnis = Tabelle_AKTIENKURSE_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer, LMandant);
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_AKTIENKURSE", ex);
                throw;
            }
            return Ergebnis;
        }

        // Erstellung der Datenbanktabelle AKTIENKURSE
        private static bool Tabelle_AKTIENKURSE_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Same contract as the server variant: true only when the table was created by this
            // call.
            bool Ergebnis = false;
            if (!FIMANDatenbank.TabelleExist("AKTIENKURSE", LSQLServer)) // Wenn noch nicht im FIMAN sind, dann jetzt eingeben
            {
                try
                {
                    cmd.CommandText = SQL_Text_AKTIENKURSE(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Ergebnis = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIENKURSE_SqlCe", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd);
                }
            }
            return Ergebnis;
        }

    }
}
