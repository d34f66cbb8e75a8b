using System;
using System.Windows.Forms;
using System.Data.SqlClient;
using System.Data.SqlServerCe;
using Microsoft.Win32;

namespace FIMAN
{
    public partial class FIMANCreateDatenbank
    {
        /// <summary>
        /// Builds the CREATE TABLE text for AKTIEN_VERKNUEPFUNGEN. For keineDatenbank_0, and for
        /// any format not listed, only the bare "CREATE TABLE [AKTIEN_VERKNUEPFUNGEN] " prefix
        /// comes back, with no column list.
        /// </summary>
        private static string SQL_Text_AKTIEN_VERKNUEPFUNGEN(SQLDatenbank LSQLServer)
        {
            string SQLText = null;

            //------------------------------------------------
            SQLText = "CREATE TABLE [AKTIEN_VERKNUEPFUNGEN] ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.keineDatenbank_0:
                    break;
                // Both SQL Server formats share one column list. It must keep the same columns,
                // order and nullability as the Compact branch, so that code reading the table
                // works on either store.
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                    SQLText += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    SQLText += "HAUPT_ISIN       VARCHAR(40)  NULL,";
                    SQLText += "HAUPT_KENNNR     VARCHAR(40)  NULL,";
                    SQLText += "HAUPT_TICKER     VARCHAR(40)  NULL,";
                    SQLText += "HAUPT_NAME       VARCHAR(240) NULL,";
                    SQLText += "TOCHTER_ISIN     VARCHAR(40)  NULL,";
                    SQLText += "TOCHTER_KENNNR   VARCHAR(40)  NULL,";
                    SQLText += "TOCHTER_TICKER   VARCHAR(40)  NULL,";
                    SQLText += "TOCHTER_NAME     VARCHAR(240) NULL,";
                    // DATUM, UID and Bemerkungen are NOT NULL and have no default, so every insert
                    // must supply them. The HAUPT_ and TOCHTER_ identifier columns may be left
                    // null.
                    SQLText += "DATUM            DATETIME NOT NULL,";
                    SQLText += "UID              VARCHAR(250) NOT NULL,";
                    SQLText += "Bemerkungen      VARCHAR(255) NOT NULL)";
                    break;
                // SQL Server Compact has no VARCHAR type, only Unicode character types, so this
                // branch uses nVARCHAR with the same lengths as the server branch.
                case DatenbankFormat.SQLCompact_5:
                    SQLText += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    SQLText += "HAUPT_ISIN       nVARCHAR(40)  NULL,";
                    SQLText += "HAUPT_KENNNR     nVARCHAR(40)  NULL,";
                    SQLText += "HAUPT_TICKER     nVARCHAR(40)  NULL,";
                    SQLText += "HAUPT_NAME       nVARCHAR(240) NULL,";
                    SQLText += "TOCHTER_ISIN     nVARCHAR(40)  NULL,";
                    SQLText += "TOCHTER_KENNNR   nVARCHAR(40)  NULL,";
                    SQLText += "TOCHTER_TICKER   nVARCHAR(40)  NULL,";
                    SQLText += "TOCHTER_NAME     nVARCHAR(240) NULL,";
                    SQLText += "DATUM            DATETIME NOT NULL,";
                    SQLText += "UID              nVARCHAR(250) NOT NULL,";
                    SQLText += "Bemerkungen      nVARCHAR(255) NOT NULL)";
                    break;
            }
            return SQLText;
        }

        /// <summary>
        /// Builds the CREATE TABLE text for AKTIEN_VERBINDUNGEN. It has the same HAUPT_/TOCHTER_
        /// layout as AKTIEN_VERKNUEPFUNGEN, but ends with a required PROZENT value instead of UID
        /// and Bemerkungen.
        /// </summary>
        private static string SQL_Text_AKTIEN_VERBINDUNGEN(SQLDatenbank LSQLServer)
        {
            string SQLText = null;

            //------------------------------------------------
            SQLText = "CREATE TABLE [AKTIEN_VERBINDUNGEN] ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.keineDatenbank_0:
                    break;
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                    SQLText += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    SQLText += "HAUPT_ISIN       VARCHAR(40)  NULL,";
                    SQLText += "HAUPT_KENNNR     VARCHAR(40)  NULL,";
                    SQLText += "HAUPT_TICKER     VARCHAR(40)  NULL,";
                    SQLText += "HAUPT_NAME       VARCHAR(240) NULL,";
                    SQLText += "TOCHTER_ISIN     VARCHAR(40)  NULL,";
                    SQLText += "TOCHTER_KENNNR   VARCHAR(40)  NULL,";
                    SQLText += "TOCHTER_TICKER   VARCHAR(40)  NULL,";
                    SQLText += "TOCHTER_NAME     VARCHAR(240) NULL,";
                    SQLText += "DATUM            DATETIME NOT NULL,";
                    SQLText += "PROZENT          FLOAT NOT NULL)";

                    break;
                // Compact branch: only the character types differ from the server branch. Any new
                // column has to be added to both branches.
                case DatenbankFormat.SQLCompact_5:
                    SQLText += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    SQLText += "HAUPT_ISIN       nVARCHAR(40)  NULL,";
                    SQLText += "HAUPT_KENNNR     nVARCHAR(40)  NULL,";
                    SQLText += "HAUPT_TICKER     nVARCHAR(40)  NULL,";
                    SQLText += "HAUPT_NAME       nVARCHAR(240) NULL,";
                    SQLText += "TOCHTER_ISIN     nVARCHAR(40)  NULL,";
                    SQLText += "TOCHTER_KENNNR   nVARCHAR(40)  NULL,";
                    SQLText += "TOCHTER_TICKER   nVARCHAR(40)  NULL,";
                    SQLText += "TOCHTER_NAME     nVARCHAR(240) NULL,";
                    SQLText += "DATUM            DATETIME NOT NULL,";
                    SQLText += "PROZENT          FLOAT NOT NULL)";
                    break;
            }
            return SQLText;
        }

        /// <summary>
        /// Creates AKTIEN_VERKNUEPFUNGEN only when it is absent. Returns false when the table
        /// already exists, so false means "nothing created", not "failed". A real failure is logged
        /// and rethrown.
        /// </summary>
        private static bool Tabelle_AKTIEN_VERKNUEPFUNGEN_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool ReturnWert = false;

            if (FIMANDatenbank.TabelleExist("AKTIEN_VERKNUEPFUNGEN", LSQLServer) == false)
            {
                try
                {
                    cmd.CommandText = FIMANCreateDatenbank.SQL_Text_AKTIEN_VERKNUEPFUNGEN(LSQLServer);
                    cmd.ExecuteNonQuery();
                    ReturnWert = true;
                }
                catch (Exception e)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIENVERKNUEPFUNGEN_SQL", e);
                    // A bare throw rethrows the exception with its original stack trace after it
                    // has been logged.
                    throw;
                }
                finally
                {
                    // CloseDB runs on success and on failure alike, so cmd has to be treated as
                    // closed once this method returns.
                    FIMANDatenbank.CloseDB(cmd);
                }
            }
            return ReturnWert;
        }

        /// <summary>
        /// Same pattern as the AKTIEN_VERKNUEPFUNGEN method: false when the table exists, true
        /// after a successful CREATE, and the exception when creation fails.
        /// </summary>
        private static bool Tabelle_AKTIEN_VERBINDUNGEN_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool ReturnWert = false;

            if (FIMANDatenbank.TabelleExist("AKTIEN_VERBINDUNGEN", LSQLServer) == false)
            {
                try
                {
                    cmd.CommandText = FIMANCreateDatenbank.SQL_Text_AKTIEN_VERBINDUNGEN(LSQLServer);
                    cmd.ExecuteNonQuery();
                    ReturnWert = true;
                }
                catch (Exception e)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIEN_VERBINDUNGEN_SQL", e);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd);
                }

            }
            return ReturnWert;
        }
        /// <summary>
        /// Runs the TERMIN CREATE without checking for the table first. The caller must check
        /// TabelleExist before calling, or the server rejects the duplicate table and the error is
        /// logged and rethrown.
        /// </summary>
        private static bool Tabelle_Termin_Sql(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool ReturnWert = false;

            try
            {
                cmd.CommandText = FIMANCreateDatenbank.SQL_Text_Termin(LSQLServer);
                cmd.ExecuteNonQuery();
                ReturnWert = true;
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Termin_Sql", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return ReturnWert;
        }

        /// <summary>
        /// SqlCe counterpart of Tabelle_Termin_Sql. It also skips the existence check and closes
        /// cmd in finally.
        /// </summary>
        private static bool Tabelle_Termin_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool ReturnWert = false;

            try
            {
                cmd.CommandText = FIMANCreateDatenbank.SQL_Text_Termin(LSQLServer);
                cmd.ExecuteNonQuery();
                ReturnWert = true;
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Termin_SqlCe", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return ReturnWert;
        }

        /// <summary>
        /// One column list serves all three formats, because it uses only nVARCHAR, INT and
        /// DATETIME, which SQL Server and SQL Server Compact both accept.
        /// </summary>
        private static string SQL_Text_Termin(SQLDatenbank LSQLServer)
        {
            string SQLText = "CREATE TABLE TERMIN ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.keineDatenbank_0:
                    break;
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                case DatenbankFormat.SQLCompact_5:
                    SQLText += "(NR INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    // Date and time of day are kept in separate DATETIME columns, for both the
                    // appointment and the reminder. All of them are NOT NULL, so an insert must
                    // fill all four.
                    SQLText += "Termin_Datum         DATETIME NOT NULL,";
                    SQLText += "Termin_Uhrzeit       DATETIME NOT NULL,";
                    SQLText += "Erinnerungs_Datum    DATETIME NOT NULL,";
                    SQLText += "Erinnerungs_Uhrzeit  DATETIME NOT NULL,";
                    SQLText += "Termin_Text1         nVARCHAR(250) NOT NULL,";
                    SQLText += "Termin_Text2         nVARCHAR(250) NOT NULL,";
                    SQLText += "Termin_Art           INT NOT NULL,";
                    SQLText += "BildschirmAnsicht    INT NOT NULL,";
                    SQLText += "Termin_Erinnerung    INT NOT NULL)";
                    break;
            }

            return SQLText;
        }

        /// <summary>
        /// Creates TERMIN and SETTINGS when they are missing. Each creation is guarded by
        /// TabelleExist, so calling this again on a complete database does nothing and returns
        /// true.
        /// </summary>
        private static bool Setting_DatenbankTabellenTesten(SQLDatenbank LSQLServer)
        {
            bool ReturnWert = true;

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                    // TERMIN and SETTINGS each get a command of their own, opened here and closed
                    // by Tabelle_Termin_Sql and Tabelle_SETTINGS_SQL.
                    // TERMIN is handled before SETTINGS. A thrown exception from the TERMIN step
                    // leaves SETTINGS uncreated, because no catch is shown here.
                    if (FIMANDatenbank.TabelleExist("TERMIN", LSQLServer) == false)
                    {
                        if (Tabelle_Termin_Sql(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer) == false)
                        {
                            ReturnWert = false;
                        }
                    }

                    if (FIMANDatenbank.TabelleExist("SETTINGS", LSQLServer) == false)
                    {
                        if (Tabelle_SETTINGS_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer) == false)
                        {
                            ReturnWert = false;
                        }
                    }

                    break;
                // The Compact path mirrors the server path but uses SqlCe connection and command
                // types. The same SQL text builders serve both paths.
                case DatenbankFormat.SQLCompact_5:
                    if (FIMANDatenbank.TabelleExist("TERMIN", LSQLServer) == false)
                    {
                        if (Tabelle_Termin_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer) == false)
                        {
                            ReturnWert = false;
                        }
                    }

                    if (FIMANDatenbank.TabelleExist("SETTINGS", LSQLServer) == false)
                    {
                        SqlCeCommand cmdSettingsCe = FIMANDatenbank.Datenbank_openSqlCe(LSQLServer);
                        try
                        {
                            if (Tabelle_SETTINGS_SqlCe(cmdSettingsCe, LSQLServer) == false)
                            {
                                ReturnWert = false;
                            }
                        }
                        finally
                        {
                            FIMANDatenbank.CloseDB(cmdSettingsCe);
                        }
                    }
                    break;
            }
            // For keineDatenbank_0 or an unknown format, no case matches and true is returned
            // without touching any database.
            return ReturnWert;
        }

        /// <summary>
        /// Creates SETTINGS on SQL Server when it is absent, and returns false if it already
        /// exists. There is no CloseDB call here, unlike Tabelle_SETTINGS_SQL, so closing is left
        /// to the owner of cmd.
        /// </summary>
        private static bool Tabelle_SETTINGS_Sql(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool ReturnWert = false;

            if (FIMANDatenbank.TabelleExist("SETTINGS", LSQLServer) == false)
            {
                try
                {
                    cmd.CommandText = FIMANCreateDatenbank.SQL_Text_SETTINGS(LSQLServer);
                    cmd.ExecuteNonQuery();
                    ReturnWert = true;
                }
                catch (Exception e)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_SETTINGS_Sql", e);
                    throw;
                }
            }
            return ReturnWert;
        }

        /// <summary>
        /// Builds the SETTINGS CREATE text. Each setting is a key id, a value and a description,
        /// all optional and up to 250 characters.
        /// </summary>
        private static string SQL_Text_SETTINGS(SQLDatenbank LSQLServer)
        {
            string SQLText = "CREATE TABLE [SETTINGS] ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:

                    SQLText += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    SQLText += "Setting_KeyID        VARCHAR(250)  NULL,";
                    SQLText += "Setting_KeyValue     VARCHAR(250)  NULL,";
                    SQLText += "Setting_KeyBez       VARCHAR(250)  NULL)";
                    break;

                // The Compact variant declares NR as IDENTITY without PRIMARY KEY and ends with a
                // semicolon. Its schema therefore differs from the server table in its key.
                case DatenbankFormat.SQLCompact_5:

                    SQLText += "(NR INT IDENTITY(1,1) NOT NULL,";
                    SQLText += "Setting_KeyID        NVARCHAR(250)  NULL,";
                    SQLText += "Setting_KeyValue     NVARCHAR(250)  NULL,";
                    SQLText += "Setting_KeyBez       NVARCHAR(250)  NULL);";
                    break;
            }
            return SQLText;
        }

        /// <summary>
        /// SqlCe counterpart of Tabelle_SETTINGS_Sql. It returns false when the table exists and
        /// leaves cmd open.
        /// </summary>
        private static bool Tabelle_SETTINGS_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool ReturnWert = false;

            if (FIMANDatenbank.TabelleExist("SETTINGS", LSQLServer) == false)
            {
                try
                {
                    cmd.CommandText = FIMANCreateDatenbank.SQL_Text_SETTINGS(LSQLServer);
                    cmd.ExecuteNonQuery();
                    ReturnWert = true;
                }
                catch (Exception e)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_SETTINGS_SqlCe", e);
                    throw;
                }
            }
            return ReturnWert;
        }

        /// <summary>
        /// Ensures AKTIEN_DEPOT exists. ReturnWert starts as true, so an existing table or an
        /// unlisted format reports success. Only the outcome of an actual CREATE can change it.
        /// </summary>
        private static bool Datenbank_TabellenCheck_AKTIEN_DEPOT(SQLDatenbank LSQLServer)
        {
            //------------------------------------------------
            bool ReturnWert = true;

            try
            {
                if ((FIMANDatenbank.TabelleExist("AKTIEN_DEPOT", LSQLServer) == false))
                {
                    switch (LSQLServer.SQLDatenbankFormat)
                    {
                        case DatenbankFormat.SQL2005Express_1:
                        case DatenbankFormat.SQL2005Server_2:
                            // Datenbank_openSql supplies the command that Tabelle_AKTIEN_DEPOT_Sql
                            // uses and then closes in its finally block.
                            ReturnWert = FIMANCreateDatenbank.Tabelle_AKTIEN_DEPOT_Sql(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                            break;
                        case DatenbankFormat.SQLCompact_5:
                            ReturnWert = FIMANCreateDatenbank.Tabelle_AKTIEN_DEPOT_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            break;
                    }
                }
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_AKTIEN_DEPOT", e);
                throw;
            }
            return ReturnWert;
        }

        /// <summary>
        /// Builds the AKTIEN_DEPOT CREATE text. Every column is NOT NULL without a default, so
        /// inserts must provide all of them, including the fee, limit and index fields.
        /// </summary>
        private static string SQL_Text_AKTIENDEPOT(SQLDatenbank LSQLServer)
        {
            string SQLText = "CREATE TABLE [AKTIEN_DEPOT] ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:

                    SQLText += "(NR INT IDENTITY(1,1) PRIMARY KEY  Not NULL,";
                    SQLText += "AKTIENFIRMA          VARCHAR(40) Not NULL,";
                    SQLText += "WKN                  VARCHAR(40) Not NULL,";
                    SQLText += "ISIN                 VARCHAR(40) Not NULL,";
                    SQLText += "KUERZEL              VARCHAR(40) Not NULL,";
                    SQLText += "VERMITTLER           VARCHAR(40) Not NULL,";
                    SQLText += "INFO                 VARCHAR(40) Not NULL,";
                    // KAUFDATUM, KURSDATUM and VERKAUFSDATUM are FLOAT, not DATETIME. Code that
                    // writes or reads them must use the same numeric form on both database
                    // formats.
                    SQLText += "KAUFDATUM            FLOAT Not NULL,";
                    SQLText += "AUSGABEKURS          FLOAT Not NULL,";
                    SQLText += "NENNWERT             FLOAT Not NULL,";
                    SQLText += "ANZAHL               FLOAT Not NULL,";
                    SQLText += "KURSWERT             FLOAT Not NULL,";
                    SQLText += "KURSDATUM            FLOAT Not NULL,";
                    SQLText += "VERKAUFSDATUM        FLOAT Not NULL,";
                    SQLText += "VERKAUFSPREIS        FLOAT Not NULL,";
                    SQLText += "INDEX1               INT Not NULL,";
                    SQLText += "INDEX2               INT Not NULL,";
                    SQLText += "INDEX3               FLOAT Not NULL,";
                    SQLText += "INDEX4               FLOAT Not NULL,";
                    SQLText += "AKTIEN_ART           INT Not NULL,";
                    SQLText += "EK_PAUSCH            FLOAT Not NULL,";
                    SQLText += "VK_PAUSCH            FLOAT Not NULL,";
                    SQLText += "EK_PROZENT           FLOAT Not NULL,";
                    SQLText += "VK_PROZENT           FLOAT Not NULL,";
                    SQLText += "EK_CLEARING          FLOAT Not NULL,";
                    SQLText += "VK_CLEARING          FLOAT Not NULL,";
                    SQLText += "EK_COURTAGE          FLOAT Not NULL,";
                    SQLText += "VK_COURTAGE          FLOAT Not NULL,";
                    SQLText += "VK_ZIEL              FLOAT Not NULL,";
                    SQLText += "EK_LIMIT             FLOAT Not NULL,";
                    SQLText += "STOOP_LIMIT          FLOAT Not NULL,";
                    SQLText += "DEPOT_NUMMER         INT Not NULL,";
                    // This column name contains the non-ASCII letter Ü. The SQL text and any query
                    // naming it must keep that exact spelling.
                    SQLText += "BERECHNEN_UNTERDRÜCKEN INT Not NULL,";
                    SQLText += "BESTANDS_ART INT Not NULL)";

                    break;
                // The Compact branch must stay column-for-column identical to the server branch;
                // only VARCHAR becomes nVARCHAR.
                case DatenbankFormat.SQLCompact_5:
                    SQLText += "(NR INT IDENTITY(1,1) PRIMARY KEY  Not NULL,";
                    SQLText += "AKTIENFIRMA          nVARCHAR(40) Not NULL,";
                    SQLText += "WKN                  nVARCHAR(40) Not NULL,";
                    SQLText += "ISIN                 nVARCHAR(40) Not NULL,";
                    SQLText += "KUERZEL              nVARCHAR(40) Not NULL,";
                    SQLText += "VERMITTLER           nVARCHAR(40) Not NULL,";
                    SQLText += "INFO                 nVARCHAR(40) Not NULL,";
                    SQLText += "KAUFDATUM            FLOAT Not NULL,";
                    SQLText += "AUSGABEKURS          FLOAT Not NULL,";
                    SQLText += "NENNWERT             FLOAT Not NULL,";
                    SQLText += "ANZAHL               FLOAT Not NULL,";
                    SQLText += "KURSWERT             FLOAT Not NULL,";
                    SQLText += "KURSDATUM            FLOAT Not NULL,";
                    SQLText += "VERKAUFSDATUM        FLOAT Not NULL,";
                    SQLText += "VERKAUFSPREIS        FLOAT Not NULL,";
                    SQLText += "INDEX1               INT Not NULL,";
                    SQLText += "INDEX2               INT Not NULL,";
                    SQLText += "INDEX3               FLOAT Not NULL,";
                    SQLText += "INDEX4               FLOAT Not NULL,";
                    SQLText += "AKTIEN_ART           INT Not NULL,";
                    SQLText += "EK_PAUSCH            FLOAT Not NULL,";
                    SQLText += "VK_PAUSCH            FLOAT Not NULL,";
                    SQLText += "EK_PROZENT           FLOAT Not NULL,";
                    SQLText += "VK_PROZENT           FLOAT Not NULL,";
                    SQLText += "EK_CLEARING          FLOAT Not NULL,";
                    SQLText += "VK_CLEARING          FLOAT Not NULL,";
                    SQLText += "EK_COURTAGE          FLOAT Not NULL,";
                    SQLText += "VK_COURTAGE          FLOAT Not NULL,";
                    SQLText += "VK_ZIEL              FLOAT Not NULL,";
                    SQLText += "EK_LIMIT             FLOAT Not NULL,";
                    SQLText += "STOOP_LIMIT          FLOAT Not NULL,";
                    SQLText += "DEPOT_NUMMER         INT Not NULL,";
                    SQLText += "BERECHNEN_UNTERDRÜCKEN INT Not NULL,";
                    SQLText += "BESTANDS_ART INT Not NULL)";

                    break;
            }
            return SQLText;
        }

        /// <summary>
        /// Creates AKTIEN_DEPOT unconditionally. The existence check is done by
        /// Datenbank_TabellenCheck_AKTIEN_DEPOT before it calls this method.
        /// </summary>
        private static bool Tabelle_AKTIEN_DEPOT_Sql(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool ReturnWert = false;

            try
            {
                cmd.CommandText = FIMANCreateDatenbank.SQL_Text_AKTIENDEPOT(LSQLServer);
                cmd.ExecuteNonQuery();
                ReturnWert = true;
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIEN_DEPOT_Sql", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return ReturnWert;
        }

        /// <summary>
        /// SqlCe counterpart of Tabelle_AKTIEN_DEPOT_Sql, with the same unconditional CREATE and
        /// the same close in finally.
        /// </summary>
        private static bool Tabelle_AKTIEN_DEPOT_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool ReturnWert = false;

            try
            {
                cmd.CommandText = FIMANCreateDatenbank.SQL_Text_AKTIENDEPOT(LSQLServer);
                cmd.ExecuteNonQuery();
                ReturnWert = true;
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIEN_DEPOT_SqlCe", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return ReturnWert;
        }

        /// <summary>
        /// Ensures INTRADAY exists. It checks TabelleExist here, and the called method checks
        /// again, so the CREATE is skipped whenever either check finds the table.
        /// </summary>
        private static bool Datenbank_TabellenCheck_INTRADAY(SQLDatenbank LSQLServer)
        {
            //------------------------------------------------
            bool ReturnWert = true;

            try
            {
                if ((FIMANDatenbank.TabelleExist("INTRADAY", LSQLServer) == false))
                {
                    switch (LSQLServer.SQLDatenbankFormat)
                    {
                        case DatenbankFormat.SQL2005Express_1:
                        case DatenbankFormat.SQL2005Server_2:
                            SqlCommand cmdIntraday = FIMANDatenbank.Datenbank_openSql(LSQLServer);
                            try
                            {
                                ReturnWert = FIMANCreateDatenbank.Tabelle_INTRADAY_Sql(cmdIntraday, LSQLServer);
                            }
                            finally
                            {
                                FIMANDatenbank.CloseDB(cmdIntraday);
                            }
                            break;
                        case DatenbankFormat.SQLCompact_5:
                            SqlCeCommand cmdIntradayCe = FIMANDatenbank.Datenbank_openSqlCe(LSQLServer);
                            try
                            {
                                ReturnWert = FIMANCreateDatenbank.Tabelle_INTRADAY_SqlCe(cmdIntradayCe, LSQLServer);
                            }
                            finally
                            {
                                FIMANDatenbank.CloseDB(cmdIntradayCe);
                            }
                            break;
                    }
                }
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_INTRADAY", e);
                throw;
            }
            return ReturnWert;
        }

        /// <summary>
        /// Unlike the other table methods, this one returns true when INTRADAY already exists,
        /// because the else branch treats "present" as success. It does not close cmd.
        /// </summary>
        private static bool Tabelle_INTRADAY_Sql(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool ReturnWert = false;

            if (FIMANDatenbank.TabelleExist("INTRADAY", LSQLServer) == false)
            {
                try
                {
                    cmd.CommandText = FIMANCreateDatenbank.SQL_Text_INTRADAY(LSQLServer);
                    cmd.ExecuteNonQuery();
                    ReturnWert = true;
                }
                catch (Exception e)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_INTRADAY_Sql", e);
                    throw;
                }
            }
            else
            {
                ReturnWert = true;
            }
            return ReturnWert;
        }

        /// <summary>
        /// SqlCe counterpart of Tabelle_INTRADAY_Sql: true when the table exists or was created,
        /// and exceptions are rethrown.
        /// </summary>
        private static bool Tabelle_INTRADAY_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool ReturnWert = false;

            if (FIMANDatenbank.TabelleExist("INTRADAY", LSQLServer) == false)
            {
                try
                {
                    cmd.CommandText = FIMANCreateDatenbank.SQL_Text_INTRADAY(LSQLServer);
                    cmd.ExecuteNonQuery();
                    ReturnWert = true;
                }
                catch (Exception e)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_INTRADAY_SqlCe", e);
                    throw;
                }

            }
            else
            {
                ReturnWert = true;
            }
            return ReturnWert;
        }

        /// <summary>
        /// Builds the INTRADAY CREATE text. One row per price record, linked to a stock through
        /// NR_AKTIE and carrying the open, high, low and close prices, the turnover and
        /// SPLITTINGFAKTOR.
        /// </summary>
        private static string SQL_Text_INTRADAY(SQLDatenbank LSQLServer)
        {
            string SQLText = "CREATE TABLE INTRADAY ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                    SQLText += "(NR INT IDENTITY(1,1) PRIMARY KEY  Not NULL,";
                    SQLText += "NR_AKTIE  INT Not NULL,";
                    SQLText += "AKTIE     VARCHAR(40) Not NULL,";
                    // WKN and ISIN are limited to 20 characters here, while AKTIEN_DEPOT allows
                    // 40. Values copied from AKTIEN_DEPOT that are longer than 20 characters do
                    // not fit.
                    SQLText += "WKN       VARCHAR(20) Not NULL,";
                    SQLText += "ISIN      VARCHAR(20) Not NULL,";
                    SQLText += "DATUM     DATETIME Not NULL,";
                    SQLText += "KURSCLOSE FLOAT Not NULL,";
                    SQLText += "KURSOPEN  FLOAT Not NULL,";
                    SQLText += "KURSHIGH  FLOAT Not NULL,";
                    SQLText += "KURSLOW   FLOAT Not NULL,";
                    SQLText += "UMSATZ    FLOAT Not NULL,";
                    SQLText += "SPLITTINGFAKTOR FLOAT Not NULL)";
                    break;

                case DatenbankFormat.SQLCompact_5:
                    SQLText += "(NR INT IDENTITY(1,1) PRIMARY KEY  Not NULL,";
                    SQLText += "NR_AKTIE         INT Not NULL,";
                    SQLText += "AKTIE            nVARCHAR(40) Not NULL,";
                    SQLText += "WKN              nVARCHAR(20) Not NULL,";
                    SQLText += "ISIN             nVARCHAR(20) Not NULL,";
                    SQLText += "DATUM            DATETIME Not NULL,";
                    SQLText += "KURSCLOSE        FLOAT Not NULL,";
                    SQLText += "KURSOPEN         FLOAT Not NULL,";
                    SQLText += "KURSHIGH         FLOAT Not NULL,";
                    SQLText += "KURSLOW          FLOAT Not NULL,";
                    SQLText += "UMSATZ           FLOAT Not NULL,";
                    SQLText += "SPLITTINGFAKTOR  FLOAT Not NULL)";
                    break;
            }
            return SQLText;
        }

        /// <summary>
        /// Ensures SETTINGS exists on either format. It returns true when the table is already
        /// there or the format is not listed.
        /// </summary>
        private static bool Datenbank_TabellenCheck_Settings(SQLDatenbank LSQLServer)
        {
            //------------------------------------------------
            bool ReturnWert = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        if (FIMANDatenbank.TabelleExist("SETTINGS", LSQLServer) == false)
                        {
                            // The server path calls Tabelle_SETTINGS_SQL, which closes the
                            // command, not Tabelle_SETTINGS_Sql, which leaves it open.
                            ReturnWert = FIMANCreateDatenbank.Tabelle_SETTINGS_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }

                        break;

                    case DatenbankFormat.SQLCompact_5:
                        if (FIMANDatenbank.TabelleExist("SETTINGS", LSQLServer) == false)
                        {
                            SqlCeCommand cmdSettingsCe = FIMANDatenbank.Datenbank_openSqlCe(LSQLServer);
                            try
                            {
                                ReturnWert = FIMANCreateDatenbank.Tabelle_SETTINGS_SqlCe(cmdSettingsCe, LSQLServer);
                            }
                            finally
                            {
                                FIMANDatenbank.CloseDB(cmdSettingsCe);
                            }
                        }
                        break;
                }
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_Settings", e);
                throw;
            }

            return ReturnWert;
        }

        /// <summary>
        /// Creates SETTINGS on SQL Server and closes cmd in finally. Returns false if the table
        /// already exists.
        /// </summary>
        private static bool Tabelle_SETTINGS_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool ReturnWert = false;

            if (FIMANDatenbank.TabelleExist("SETTINGS", LSQLServer) == false)
            {
                try
                {
                    cmd.CommandText = FIMANCreateDatenbank.SQL_Text_SETTINGS(LSQLServer);
                    cmd.ExecuteNonQuery();
                    ReturnWert = true;
                }
                catch (Exception e)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_SETTINGS_SQL", e);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd);
                }
            }
            return ReturnWert;
        }
    }
}
