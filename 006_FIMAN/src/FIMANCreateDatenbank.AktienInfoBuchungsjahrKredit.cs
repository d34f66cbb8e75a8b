using System;
using System.Data.SqlClient;
using System.Data.SqlServerCe;
using System.Timers;
using System.Windows.Forms;


using FIMANHelper;

namespace FIMAN
{
    public partial class FIMANCreateDatenbank
    {
        /// <summary>
        /// Makes sure the LagerBestand table exists, creating it in the dialect of the configured
        /// database format. It returns true when the table already exists or was created. An
        /// unlisted format matches no case, so nothing is created and true is returned.
        /// </summary>
        private static bool Datenbank_TabellenCheck_LagerBestand(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Starts at true so that an existing table, or an unlisted format, counts as success.
            // Only the creator's result can change it.
            bool LBoo_Return = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL_2014:
                    case DatenbankFormat.SQL_2019:
                        {
                            if (!FIMANDatenbank.TabelleExist("LagerBestand", LSQLServer))
                            {
                                // The command comes from Datenbank_openSql. The creator method
                                // becomes responsible for closing it.
                                LBoo_Return = Tabelle_LagerBESTAND_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer),
                                                                       LSQLServer);
                            }

                            break;
                        }

                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("LagerBestand", LSQLServer))
                            {
                                LBoo_Return = Tabelle_LagerBESTAND_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer),
                                                                         LSQLServer);
                            }

                            break;
                        }
                }
            }
            catch (Exception ex)
            {
                // The error is logged under this method's name and then rethrown, so callers still
                // see the failure. A false return therefore never stands for an exception.
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_LagerBestand", ex);
                throw;
            }

            return LBoo_Return;
        }

        #region Tabelle Ratenzahlung

        /// <summary>
        /// Builds the CREATE TABLE statement for Ratenzahlung. All three formats share one column
        /// list because it uses only NVARCHAR, FLOAT, INT and DATETIME, which both the full and the
        /// compact engine accept. For a format outside the cases, only the "CREATE TABLE
        /// [Ratenzahlung] " prefix is returned, and that is not an executable statement.
        /// </summary>
        private static string SQL_Text_Ratenzahlung(SQLDatenbank LSQLServer)
        {
            string LStr_Return = null;

            LStr_Return = "CREATE TABLE [Ratenzahlung] ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL_2014:
                case DatenbankFormat.SQL_2019:
                case DatenbankFormat.SQLCompact_5:
                    {
                        // Each column fragment ends with a comma, and the last one closes the
                        // parenthesis. A column added in the middle must keep this pattern or the
                        // statement will not parse.
                        LStr_Return += "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                        LStr_Return += "Objekt                       NVARCHAR(250) NOT NULL,";
                        LStr_Return += "Haendler                     NVARCHAR(250) NOT NULL,";
                        LStr_Return += "Betrag                       FLOAT NOT NULL,";
                        LStr_Return += "Intervall                    INT NOT NULL,";
                        LStr_Return += "Konto                        NVARCHAR(15) NOT NULL,";
                        LStr_Return += "Beginn                       DATETIME NOT NULL,";
                        LStr_Return += "Ende                         DATETIME NOT NULL,";
                        // NOT NULL on every column means inserts must supply a value, even an
                        // empty text, for Bemerkung and all other fields.
                        LStr_Return += "Bemerkung                    NVARCHAR(4000) NOT NULL)";

                        break;
                    }
            }

            return LStr_Return;
        }

        // Datenbanktabelle Ratenzahlung anlegen
        private static bool Tabelle_Ratenzahlung_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool LBoo_Return = false;

            try
            {
                // The statement text is rebuilt from the current format on every call, so the same
                // command object can serve any table.
                cmd.CommandText = SQL_Text_Ratenzahlung(LSQLServer);

                cmd.ExecuteNonQuery();
                // Set only after ExecuteNonQuery returns. Any failure leaves the method through
                // the rethrow instead.
                LBoo_Return = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Ratenzahlung_SQL", ex);
                throw;
            }
            finally
            {
                // Runs after success and after failure, so the command handed in by the caller is
                // closed either way.
                FIMANDatenbank.CloseDB(cmd);
            }

            return LBoo_Return;
        }

        private static bool Tabelle_Zeitschrift_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool LBoo_Return = false;

            try
            {
                cmd.CommandText = SQL_Text_Zeitschriften(LSQLServer);

                cmd.ExecuteNonQuery();
                LBoo_Return = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Zeitschrift_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return LBoo_Return;
        }

        #endregion

        #region Tabelle SonstigeVertraege

        /// <summary>
        /// Builds the CREATE TABLE statement for SonstigeVertraege. It uses one dialect-neutral
        /// column list for full and compact databases. VERTRAGSSUMME and KUENDIGUNGSFRIST are
        /// stored as text, not numbers, so the schema does not restrict their format.
        /// </summary>
        private static string SQL_Text_SonstigeVertraege(SQLDatenbank LSQLServer)
        {
            string LStr_Return = null;

            LStr_Return = "CREATE TABLE [SonstigeVertraege] ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL_2014:
                case DatenbankFormat.SQL_2019:
                case DatenbankFormat.SQLCompact_5:
                    {
                        LStr_Return += "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                        LStr_Return += "BEZEICHNUNG                  NVARCHAR(250) NOT NULL,";
                        LStr_Return += "VERTRAGSPARTNER              NVARCHAR(250) NOT NULL,";
                        LStr_Return += "VERTRAGSART                  NVARCHAR(250) NOT NULL,";
                        LStr_Return += "BETRAG                       FLOAT NOT NULL,";
                        LStr_Return += "VERTRAGSBEGINN               DATETIME NOT NULL,";
                        LStr_Return += "VERTRAGSENDE                 DATETIME NOT NULL,";
                        LStr_Return += "RATE_ART                     INT NOT NULL,";
                        LStr_Return += "VERTRAGSSUMME                NVARCHAR(250) NOT NULL,";
                        LStr_Return += "ANMERKUNGEN1                 NVARCHAR(250) NOT NULL,";
                        LStr_Return += "ANMERKUNGEN2                 NVARCHAR(250) NOT NULL,";
                        LStr_Return += "ANMERKUNGEN3                 NVARCHAR(250) NOT NULL,";
                        LStr_Return += "JA_BEITRAG                   FLOAT NOT NULL,";
                        LStr_Return += "KUENDIGUNGSFRIST             NVARCHAR(250) NOT NULL,";
                        LStr_Return += "VERTRAGSNUMMER               NVARCHAR(250) NOT NULL)";

                        break;
                    }
            }

            return LStr_Return;
        }

        // Datenbanktabelle SonstigeVertraege anlegen
        private static bool Tabelle_SonstigeVertraege_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool LBoo_Return = false;

            try
            {
                cmd.CommandText = SQL_Text_SonstigeVertraege(LSQLServer);

                cmd.ExecuteNonQuery();
                LBoo_Return = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_SonstigeVertraege_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return LBoo_Return;
        }

        #endregion

        /// <summary>
        /// Makes sure the Ratenzahlung table exists. It returns true when it already existed, was
        /// created, or the format is unlisted. Errors are logged and rethrown.
        /// </summary>
        private static bool Datenbank_TabellenCheck_Ratenzahlung(SQLDatenbank LSQLServer)
        {
            bool LBoo_Return = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL_2014:
                    case DatenbankFormat.SQL_2019:
                        {
                            if (!FIMANDatenbank.TabelleExist("Ratenzahlung", LSQLServer))
                            {
                                LBoo_Return = Tabelle_Ratenzahlung_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer),
                                                                       LSQLServer);
                            }

                            break;
                        }

                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("Ratenzahlung", LSQLServer))
                            {
                                LBoo_Return = Tabelle_Ratenzahlung_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer),
                                                                         LSQLServer);
                            }

                            break;
                        }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_Ratenzahlung", ex);
                throw;
            }

            return LBoo_Return;
        }

        /// <summary>
        /// Compact counterpart of Tabelle_Ratenzahlung_SQL. It runs the same statement text through
        /// a SqlCeCommand and closes the command in every case.
        /// </summary>
        private static bool Tabelle_Ratenzahlung_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool LBoo_Return = false;

            try
            {
                cmd.CommandText = SQL_Text_Ratenzahlung(LSQLServer);

                cmd.ExecuteNonQuery();
                LBoo_Return = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Ratenzahlung_SqlCe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return LBoo_Return;
        }

        #region KursCharts

        /// <summary>
        /// Creates KursCharts through a full-server command. It checks for the table again, so it
        /// returns false without touching the database when the table is already present.
        /// </summary>
        private static bool Tabelle_KursCharts_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool LBoo_Return = false;

            if (!FIMANDatenbank.TabelleExist("KursCharts", LSQLServer))
            {
                try
                {
                    cmd.CommandText = SQL_Text_KursCharts(LSQLServer);

                    cmd.ExecuteNonQuery();
                    LBoo_Return = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_KursCharts_SQL", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd);
                }
            }

            return LBoo_Return;
        }

        /// <summary>
        /// Builds the CREATE TABLE statement for KursCharts. The full-server branch uses VARCHAR.
        /// The compact branch uses nVARCHAR because SQL Server Compact has no non-Unicode character
        /// types. Both branches must keep the same column names and order.
        /// </summary>
        private static string SQL_Text_KursCharts(SQLDatenbank LSQLServer)
        {
            string LStr_Return = null;

            LStr_Return = "CREATE TABLE [KursCharts] ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL_2014:
                case DatenbankFormat.SQL_2019:
                    {
                        LStr_Return += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                        LStr_Return += "NAME             VARCHAR(250) NOT NULL,";
                        LStr_Return += "WKN              VARCHAR(250) NOT NULL,";
                        LStr_Return += "KATEGORIE        INT NOT NULL,";
                        LStr_Return += "AUTOSTART        BIT NOT NULL,";
                        LStr_Return += "VORDERGRUND      BIT NOT NULL,";
                        LStr_Return += "UPDATEVARIANTE   INT NOT NULL,";
                        LStr_Return += "DAUER_TAGE       INT NOT NULL,";
                        LStr_Return += "Intraday         INT NOT NULL,";
                        LStr_Return += "DateiName        VARCHAR(250) NOT NULL,";
                        // Three characters hold a currency code such as "EUR".
                        LStr_Return += "Waehrung         VARCHAR(3) NOT NULL,";
                        LStr_Return += "DB_Update        BIT NOT NULL,";
                        LStr_Return += "KOORD_X          INT NOT NULL,";
                        LStr_Return += "KOORD_Y          INT NOT NULL)";

                        break;
                    }

                // Apart from the character types, this list mirrors the full-server one. A column
                // changed in one branch needs the same change here.
                case DatenbankFormat.SQLCompact_5:
                    {
                        LStr_Return += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                        LStr_Return += "NAME             nVARCHAR(250) NOT NULL,";
                        LStr_Return += "WKN              nVARCHAR(250) NOT NULL,";
                        LStr_Return += "KATEGORIE        INT NOT NULL,";
                        LStr_Return += "AUTOSTART        BIT NOT NULL,";
                        LStr_Return += "VORDERGRUND      BIT NOT NULL,";
                        LStr_Return += "UPDATEVARIANTE   INT NOT NULL,";
                        LStr_Return += "DAUER_TAGE       INT NOT NULL,";
                        LStr_Return += "Intraday         INT NOT NULL,";
                        LStr_Return += "DateiName        nVARCHAR(250) NOT NULL,";
                        LStr_Return += "Waehrung         nVARCHAR(3) NOT NULL,";
                        LStr_Return += "DB_Update        BIT NOT NULL,";
                        LStr_Return += "KOORD_X          INT NOT NULL,";
                        LStr_Return += "KOORD_Y          INT NOT NULL)";

                        break;
                    }
            }

            return LStr_Return;
        }

        /// <summary>
        /// Compact counterpart of Tabelle_KursCharts_SQL. It returns false when the table is found
        /// to exist already.
        /// </summary>
        private static bool Tabelle_KursCharts_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool LBoo_Return = false;

            if (!FIMANDatenbank.TabelleExist("KursCharts", LSQLServer))
            {
                try
                {
                    cmd.CommandText = SQL_Text_KursCharts(LSQLServer);

                    cmd.ExecuteNonQuery();
                    LBoo_Return = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_KursCharts_SqlCe", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd);
                }
            }

            return LBoo_Return;
        }

        /// <summary>
        /// Makes sure the KursCharts table exists for either database format. It returns true when
        /// no creation was needed.
        /// </summary>
        private static bool Datenbank_TabellenCheck_KursCharts(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool LBoo_Return = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL_2014:
                    case DatenbankFormat.SQL_2019:
                        {
                            if (!FIMANDatenbank.TabelleExist("KursCharts", LSQLServer))
                            {
                                LBoo_Return = Tabelle_KursCharts_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer),
                                                                     LSQLServer);
                            }

                            break;
                        }

                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("KursCharts", LSQLServer))
                            {
                                LBoo_Return = Tabelle_KursCharts_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer),
                                                                       LSQLServer);
                            }

                            break;
                        }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_KursCharts", ex);
                throw;
            }

            return LBoo_Return;
        }

        #endregion

        #region Tabelle AKTIENINFO
        /// <summary>
        /// Makes sure the AKTIENINFO table exists for either database format. Errors are logged and
        /// rethrown.
        /// </summary>
        private static bool Datenbank_TabellenCheck_AKTIENINFO(SQLDatenbank LSQLServer)
        {
            bool LBoo_Return = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL_2014:
                    case DatenbankFormat.SQL_2019:
                        {
                            if (!FIMANDatenbank.TabelleExist("AKTIENINFO", LSQLServer))
                            {
                                LBoo_Return = Tabelle_AKTIENINFO_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer),
                                                                     LSQLServer);
                            }

                            break;
                        }

                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("AKTIENINFO", LSQLServer))
                            {
                                LBoo_Return = Tabelle_AKTIENINFO_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            }

                            break;
                        }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_AKTIENINFO", ex);
                throw;
            }

            return LBoo_Return;
        }

        /// <summary>
        /// Creates BUCHUNGSJAHR through a full-server command. The existence check sits inside the
        /// try, so a failing check is logged under this method's name too. The command is closed in
        /// every case, including when the table already exists and nothing runs.
        /// </summary>
        private static bool Tabelle_BUCHUNGSJAHR_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool LBoo_Return = false;

            try
            {
                if (!FIMANDatenbank.TabelleExist("BUCHUNGSJAHR", LSQLServer))
                {
                    cmd.CommandText = SQL_Text_BUCHUNGSJAHR(LSQLServer);

                    cmd.ExecuteNonQuery();
                    // Stays false when the table was already present, even though no error
                    // occurred.
                    LBoo_Return = true;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_BUCHUNGSJAHR_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return LBoo_Return;
        }


        /// <summary>
        /// Makes sure the BUCHUNGSJAHR table exists for either database format. It returns the
        /// creator's result only when the table was missing beforehand.
        /// </summary>
        private static bool Datenbank_TabellenCheck_BUCHUNGSJAHR(SQLDatenbank LSQLServer)
        {
            bool LBoo_Return = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL_2014:
                    case DatenbankFormat.SQL_2019:
                        {
                            if (!FIMANDatenbank.TabelleExist("BUCHUNGSJAHR", LSQLServer))
                            {
                                LBoo_Return = Tabelle_BUCHUNGSJAHR_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer),
                                                                     LSQLServer);
                            }

                            break;
                        }

                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("BUCHUNGSJAHR", LSQLServer))
                            {
                                LBoo_Return = Tabelle_BUCHUNGSJAHR_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            }

                            break;
                        }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_BUCHUNGSJAHR", ex);
                throw;
            }

            return LBoo_Return;
        }

        /// <summary>
        /// Builds the CREATE TABLE statement for BUCHUNGSJAHR. The statement leaves the table name
        /// unbracketed, unlike the other tables, which works only while the name stays free of
        /// spaces and reserved words.
        /// </summary>
        private static string SQL_Text_BUCHUNGSJAHR(SQLDatenbank LSQLServer)
        {
            string LStr_Return = null;

            LStr_Return = "CREATE TABLE BUCHUNGSJAHR ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL_2014:
                case DatenbankFormat.SQL_2019:
                case DatenbankFormat.SQLCompact_5:
                    {
                        LStr_Return += "(bjID                            INT IDENTITY(1, 1) PRIMARY KEY Not NULL,";
                        // Four characters fit a year such as "2021" stored as text.
                        LStr_Return += "bjBuchungsjahr                   NVARCHAR(4) Not NULL,";
                        LStr_Return += "bjKey                            NVARCHAR(250) Not NULL,";
                        LStr_Return += "bjText                           NVARCHAR(250) Not NULL,";
                        // TIMESTAMP is a row version that the engine fills and changes on every
                        // update. It takes no NOT NULL and cannot be written by inserts.
                        LStr_Return += "bjTimestamp                      TIMESTAMP)";

                        break;
                    }
            }

            return LStr_Return;
        }

        /// <summary>
        /// Compact counterpart of Tabelle_BUCHUNGSJAHR_SQL, with the same re-check, logging and
        /// closing of the command.
        /// </summary>
        private static bool Tabelle_BUCHUNGSJAHR_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool LBoo_Return = false;

            try
            {
                if (!FIMANDatenbank.TabelleExist("BUCHUNGSJAHR", LSQLServer))
                {
                    cmd.CommandText = SQL_Text_BUCHUNGSJAHR(LSQLServer);

                    cmd.ExecuteNonQuery();
                    LBoo_Return = true;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_BUCHUNGSJAHR_SqlCe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return LBoo_Return;
        }

        /// <summary>
        /// Builds the CREATE TABLE statement for AKTIENINFO. INFO is NTEXT in both dialects because
        /// both engines accept it. DATUM is stored as FLOAT rather than DATETIME, so readers must
        /// convert it themselves.
        /// </summary>
        private static string SQL_Text_AKTIENINFO(SQLDatenbank LSQLServer)
        {
            string LStr_Return = null;

            LStr_Return = "CREATE TABLE AKTIENINFO ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL_2014:
                case DatenbankFormat.SQL_2019:
                    {
                        LStr_Return += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                        LStr_Return += "AKTIENFIRMA          VARCHAR(40) NOT NULL,";
                        LStr_Return += "INFO                 NTEXT NOT NULL,";
                        LStr_Return += "DATUM                FLOAT NOT NULL,";
                        LStr_Return += "ERSATZ1              VARCHAR(40) NOT NULL,";
                        LStr_Return += "ERSATZ2              VARCHAR(40) NOT NULL)";

                        break;
                    }

                // The compact branch swaps VARCHAR for nVARCHAR and otherwise keeps the same
                // columns.
                case DatenbankFormat.SQLCompact_5:
                    {
                        LStr_Return += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                        LStr_Return += "AKTIENFIRMA          nVARCHAR(40) NOT NULL,";
                        LStr_Return += "INFO                 NTEXT NOT NULL,";
                        LStr_Return += "DATUM                FLOAT NOT NULL,";
                        LStr_Return += "ERSATZ1              nVARCHAR(40) NOT NULL,";
                        LStr_Return += "ERSATZ2              nVARCHAR(40) NOT NULL)";

                        break;
                    }
            }

            return LStr_Return;
        }

        /// <summary>
        /// Creates AKTIENIMPORT on a full server. It returns false when the table already exists.
        /// </summary>
        private static bool Tabelle_AKTIENIMPORT_SQL(SqlCommand cmd, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool LBoo_Return = false;

            if (!FIMANDatenbank.TabelleExist("AKTIENIMPORT", LSQLServer))
            {
                try
                {
                    cmd.CommandText = SQL_Text_AKTIENIMPORT(LSQLServer);

                    // Applies the timeout configured for this Mandant before the statement runs,
                    // so a slow creation is governed by that setting rather than the command's
                    // default.
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    cmd.ExecuteNonQuery();
                    LBoo_Return = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIENIMPORT_SQL", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd);
                }
            }

            return LBoo_Return;
        }


        /// <summary>
        /// Makes sure the AKTIENIMPORT table exists. The Mandant is passed through so the creators
        /// can set the command timeout.
        /// </summary>
        private static bool Datenbank_TabellenCheck_AKTIENIMPORT(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool LBoo_Return = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL_2014:
                    case DatenbankFormat.SQL_2019:
                        {
                            if (!FIMANDatenbank.TabelleExist("AKTIENIMPORT", LSQLServer))
                            {
                                LBoo_Return = Tabelle_AKTIENIMPORT_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer),
                                                                       LSQLServer, LMandant);
                            }

                            break;
                        }

                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("AKTIENIMPORT", LSQLServer))
                            {
                                LBoo_Return = Tabelle_AKTIENIMPORT_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer),
                                                                         LSQLServer, LMandant);
                            }

                            break;
                        }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_AKTIENIMPORT", ex);
                throw;
            }

            return LBoo_Return;
        }

        /// <summary>
        /// Compact creator for AKTIENINFO. It returns false when the table already exists, and
        /// closes the command only when it actually tried to create the table.
        /// </summary>
        private static bool Tabelle_AKTIENINFO_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool LBoo_Return = false;

            if (!FIMANDatenbank.TabelleExist("AKTIENINFO", LSQLServer))
            {
                try
                {
                    cmd.CommandText = SQL_Text_AKTIENINFO(LSQLServer);

                    cmd.ExecuteNonQuery();
                    LBoo_Return = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIENINFO_SqlCe", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd);
                }
            }

            return LBoo_Return;
        }

        /// <summary>
        /// Full-server creator for AKTIENINFO, with the same re-check and close behaviour as the
        /// compact one.
        /// </summary>
        private static bool Tabelle_AKTIENINFO_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool LBoo_Return = false;

            if (!FIMANDatenbank.TabelleExist("AKTIENINFO", LSQLServer))
            {
                try
                {
                    cmd.CommandText = SQL_Text_AKTIENINFO(LSQLServer);

                    cmd.ExecuteNonQuery();
                    LBoo_Return = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIENINFO_SQL", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd);
                }
            }

            return LBoo_Return;
        }
        #endregion

        #region LongFelder
        /// <summary>
        /// Reports whether a field exists in a table. For a field that is present, it first
        /// registers the table and field pair through DB_DatenbankTest_Feld_Aufnahme. A missing
        /// field only yields false, and nothing is created.
        /// </summary>
        private static bool DB_DatenbankAnlegen_Testen_Feld_Long(string LStr_Tabelle, string LStr_FeldName, SQLDatenbank LSQLServer, bool LBoo_TimeOut_pruefen)
        {
            bool LBoo_Return = false;

            if (FieldExist(LStr_Tabelle, LStr_FeldName, LSQLServer))
            {
                // Registration happens only for existing fields, so the recorded set never
                // contains a field that failed the check.
                DB_DatenbankTest_Feld_Aufnahme(LStr_Tabelle, LStr_FeldName);
                LBoo_Return = true;
            }
            else
            {
                LBoo_Return = false;
            }

            return LBoo_Return;
        }
        #endregion


        #region Tabelle KREDIT
        /// <summary>
        /// Makes sure the Kredit table exists for either database format. It returns true when
        /// nothing had to be created.
        /// </summary>
        private static bool Datenbank_TabellenCheck_Kredit(SQLDatenbank LSQLServer)
        {
            bool LBoo_Return = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL_2014:
                    case DatenbankFormat.SQL_2019:
                        {
                            if (!FIMANDatenbank.TabelleExist("Kredit", LSQLServer))
                            {
                                LBoo_Return = Tabelle_Kredit_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer),
                                                                 LSQLServer);
                            }
                            break;
                        }

                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("Kredit", LSQLServer))
                            {
                                LBoo_Return = Tabelle_Kredit_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer),
                                                                   LSQLServer);
                            }
                            break;
                        }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_Kredit", ex);
                throw;
            }

            return LBoo_Return;
        }

        /// <summary>
        /// Builds the CREATE TABLE statement for Kredit. It has one column list for all formats.
        /// The interest and repayment figures are FLOAT, so stored values are binary
        /// approximations, not exact decimals.
        /// </summary>
        private static string SQL_Text_Kredite(SQLDatenbank LSQLServer)
        {
            string LStr_Return = null;

            LStr_Return = "CREATE TABLE [Kredit] ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL_2014:
                case DatenbankFormat.SQL_2019:
                case DatenbankFormat.SQLCompact_5:
                    {
                        LStr_Return += "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                        LStr_Return += "BANK                         NVARCHAR(250) NOT NULL,";
                        LStr_Return += "VERTRAGSART                  NVARCHAR(250) NOT NULL,";
                        LStr_Return += "Konto                        NVARCHAR(250) NOT NULL,";
                        LStr_Return += "VertragsNR                   NVARCHAR(250) NOT NULL,";
                        LStr_Return += "BETRAG                       FLOAT NOT NULL,";
                        LStr_Return += "JA_BEITRAG                   FLOAT NOT NULL,";
                        LStr_Return += "RATE_ART                     INT NOT NULL,";
                        LStr_Return += "VON                          DATETIME NOT NULL,";
                        LStr_Return += "BIS                          DATETIME NOT NULL,";
                        LStr_Return += "ZAHL                         FLOAT NOT NULL,";
                        // The column names differ in case (index1, index2, INDEX3). Column names
                        // compare case-insensitively under the default collations, so queries may
                        // use any casing.
                        LStr_Return += "index1                       INT NOT NULL,";
                        LStr_Return += "index2                       INT NOT NULL,";
                        LStr_Return += "INDEX3                       INT NOT NULL,";
                        LStr_Return += "KREDITSUMME                  FLOAT NOT NULL,";
                        LStr_Return += "NOMINAL_ZINS                 FLOAT NOT NULL,";
                        LStr_Return += "EFFEKTIV_ZINS                FLOAT NOT NULL,";
                        LStr_Return += "ANFANGS_TILGUNG              FLOAT NOT NULL)";

                        break;
                    }
            }

            return LStr_Return;
        }

        // Datenbanktabelle Kredit anlegen
        private static bool Tabelle_Kredit_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool LBoo_Return = false;

            try
            {
                cmd.CommandText = SQL_Text_Kredite(LSQLServer);

                cmd.ExecuteNonQuery();
                LBoo_Return = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Kredit_SqlCe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return LBoo_Return;
        }

        // Datenbanktabelle Kredit anlegen
        private static bool Tabelle_Kredit_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool LBoo_Return = false;

            try
            {
                cmd.CommandText = SQL_Text_Kredite(LSQLServer);

                cmd.ExecuteNonQuery();
                LBoo_Return = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Kredit_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return LBoo_Return;
        }
        #endregion

        #region FIMANFTPServer
        /// <summary>
        /// Builds the CREATE TABLE statement for FTPVerzeichnisse. In the compact branch
        /// Verzeichnis and Endung allow NULL, while the full-server branch requires them. Code
        /// reading this table has to handle NULL for those two columns on compact databases.
        /// </summary>
        private static string SQL_Text_FtpVerzeichnisse(SQLDatenbank LSQLServer)
        {
            string LStr_Return = null;

            LStr_Return = "CREATE TABLE [FTPVerzeichnisse] ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL_2014:
                case DatenbankFormat.SQL_2019:
                    {
                        LStr_Return += "(NR INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                        LStr_Return += "Verzeichnis      VARCHAR(255) NOT NULL,";
                        // Ten characters limit the stored file extension.
                        LStr_Return += "Endung           VARCHAR(10) NOT NULL,";
                        LStr_Return += "VerzeichnisFTP   VARCHAR(255) NOT NULL)";

                        break;
                    }

                case DatenbankFormat.SQLCompact_5:
                    {
                        LStr_Return += "(NR INT IDENTITY(1, 1) PRIMARY KEY  NOT NULL,";
                        LStr_Return += "Verzeichnis      NVARCHAR(255) NULL,";
                        LStr_Return += "Endung           NVARCHAR(10) NULL,";
                        LStr_Return += "VerzeichnisFTP   NVARCHAR(255) NOT NULL)";

                        break;
                    }
            }

            return LStr_Return;
        }

        /// <summary>
        /// Builds the CREATE TABLE statement for FTPServer. Server, Benutzer and Kennwort are
        /// nullable only in the compact branch. Mandant is required in both.
        /// </summary>
        private static string SQL_Text_FtpServer(SQLDatenbank LSQLServer)
        {
            string LStr_Return = null;

            LStr_Return = "CREATE TABLE [FTPServer] ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL_2014:
                case DatenbankFormat.SQL_2019:
                    {
                        LStr_Return += "(NR INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                        LStr_Return += "Server       VARCHAR(255) NOT NULL,";
                        LStr_Return += "Benutzer     VARCHAR(50) NOT NULL,";
                        LStr_Return += "Kennwort     VARCHAR(50) NOT NULL,";
                        LStr_Return += "Mandant      VARCHAR(50) NOT NULL)";

                        break;
                    }

                case DatenbankFormat.SQLCompact_5:
                    {
                        LStr_Return += "(NR INT IDENTITY(1, 1) PRIMARY KEY  NOT NULL,";
                        LStr_Return += "Server       NVARCHAR(255) NULL,";
                        LStr_Return += "Benutzer     NVARCHAR(50) NULL,";
                        LStr_Return += "Kennwort     NVARCHAR(50) NULL,";
                        LStr_Return += "Mandant      NVARCHAR(50) NOT NULL)";

                        break;
                    }
            }

            return LStr_Return;
        }

        #endregion
        #region FIMANWIKI
        /// <summary>
        /// Builds the CREATE TABLE statement for Wiki. Apart from Datum and the key, every column
        /// may be NULL in both dialects. Info uses NTEXT in both.
        /// </summary>
        private static string SQL_Text_Wiki(SQLDatenbank LSQLServer)
        {
            string LStr_Return = null;

            LStr_Return = "CREATE TABLE [Wiki] ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL_2014:
                case DatenbankFormat.SQL_2019:
                    {
                        LStr_Return += "(NR INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                        LStr_Return += "Bezeichnung      VARCHAR(255) NULL,";
                        LStr_Return += "Quelle           VARCHAR(255) NULL,";
                        LStr_Return += "Kategorie        VARCHAR(40) NULL,";
                        LStr_Return += "UID              VARCHAR(250) NULL,";
                        LStr_Return += "Info             NTEXT NULL,";
                        LStr_Return += "Datum            DATETIME NOT NULL)";

                        break;
                    }

                case DatenbankFormat.SQLCompact_5:
                    {
                        LStr_Return += "(NR INT IDENTITY(1, 1) PRIMARY KEY  NOT NULL,";
                        LStr_Return += "Bezeichnung      NVARCHAR(255) NULL,";
                        LStr_Return += "Quelle           NVARCHAR(255) NULL,";
                        LStr_Return += "Kategorie        NVARCHAR(40) NULL,";
                        LStr_Return += "UID              NVARCHAR(250) NULL,";
                        LStr_Return += "Info             NTEXT NULL,";
                        LStr_Return += "Datum            DATETIME NOT NULL)";

                        break;
                    }
            }

            return LStr_Return;
        }

        #endregion
        #region Darlehen
        /// <summary>
        /// Builds the CREATE TABLE statement for Darlehensentwicklung. JAHR is kept as four
        /// characters of text, and Waehrung as a three-character code. SCHAETZWERT is an INT
        /// alongside the FLOAT amount.
        /// </summary>
        private static string SQL_Text_Darlehensentwicklung(SQLDatenbank LSQLServer)
        {
            string LStr_Return = null;

            LStr_Return = "CREATE TABLE [Darlehensentwicklung] ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL_2014:
                case DatenbankFormat.SQL_2019:
                case DatenbankFormat.SQLCompact_5:
                    {
                        LStr_Return += "(NR INT IDENTITY(1, 1) PRIMARY KEY  NOT NULL,";
                        LStr_Return += "JAHR                 NVARCHAR(4) NOT NULL,";
                        LStr_Return += "DARLEHENSGEBER       NVARCHAR(255) NOT NULL,";
                        LStr_Return += "Konto                NVARCHAR(15) NOT NULL,";
                        LStr_Return += "DARLEHEN             FLOAT NOT NULL,";
                        LStr_Return += "SCHAETZWERT          INT NOT NULL,";
                        LStr_Return += "Bemerkung            NVARCHAR(255) NOT NULL,";
                        LStr_Return += "Waehrung             NVARCHAR(3) NOT NULL)";

                        break;
                    }
            }

            return LStr_Return;
        }
        #endregion

        #region Zusatzprogramme
        /// <summary>
        /// Builds the CREATE TABLE statement for DOKUMENTE. Quelle and Dokumentenart are stored as
        /// INT codes, and DBNR as a plain INT with no foreign key, so the schema does not check the
        /// row it refers to.
        /// </summary>
        private static string SQL_Text_DOKUMENTE(SQLDatenbank LSQLServer)
        {
            string LStr_Return = null;

            LStr_Return = "CREATE TABLE [DOKUMENTE] ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL_2014:
                case DatenbankFormat.SQL_2019:
                    {
                        LStr_Return += "(NR INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                        LStr_Return += "DBNR             INT  NOT NULL,";
                        LStr_Return += "Titel            VARCHAR(100) NOT NULL,";
                        LStr_Return += "Beschreibung     VARCHAR(255) NOT NULL,";
                        LStr_Return += "Link             VARCHAR(255) NOT NULL,";
                        LStr_Return += "Quelle           INT  NOT NULL,";
                        LStr_Return += "Dokumentenart    INT  NOT NULL,";
                        LStr_Return += "Datum            DATETIME NOT NULL)";

                        break;
                    }

                case DatenbankFormat.SQLCompact_5:
                    {
                        LStr_Return += "(NR INT IDENTITY(1, 1) PRIMARY KEY  NOT NULL,";
                        LStr_Return += "DBNR             INT  NOT NULL,";
                        LStr_Return += "Titel            NVARCHAR(100) NOT NULL,";
                        LStr_Return += "Beschreibung     NVARCHAR(255) NOT NULL,";
                        LStr_Return += "Link             NVARCHAR(255) NOT NULL,";
                        LStr_Return += "Quelle           INT  NOT NULL,";
                        LStr_Return += "Dokumentenart    INT  NOT NULL,";
                        LStr_Return += "Datum            DATETIME NOT NULL)";

                        break;
                    }
            }

            return LStr_Return;
        }
        #endregion
    }
}
