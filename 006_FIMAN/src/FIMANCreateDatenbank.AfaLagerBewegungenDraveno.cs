using System;
using System.Data.Common;
using System.Data.SqlClient;
using System.Data.SqlServerCe;

namespace FIMAN
{
    public partial class FIMANCreateDatenbank
    {
        /// <summary>
        /// Builds the CREATE TABLE text for the address table. Both dialects list the same columns
        /// in the same order. The server uses VARCHAR and TEXT, and the compact engine uses
        /// NVARCHAR and NTEXT. All columns are NOT NULL, so inserts must supply every field, using
        /// empty strings or 0 where there is no value.
        /// </summary>
        private static string SQL_Text_DRAVENO(SQLDatenbank LSQLServer)
        {
            string result = null;

            result = "CREATE TABLE DRAVENO ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLServer:
                case DatenbankFormat.SQLServerExpress:
                    result += "(NR INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    result += "SCHLUESSEL   VARCHAR(40) NOT NULL,";
                    result += "ANREDE       VARCHAR(15) NOT NULL,";
                    result += "NACHNAME     VARCHAR(30) NOT NULL,";
                    result += "VORNAME      VARCHAR(30) NOT NULL,";
                    result += "TITEL        VARCHAR(40) NOT NULL,";
                    result += "POSTFACH     VARCHAR(10) NOT NULL,";
                    result += "PLZ1         VARCHAR( 8) NOT NULL,";
                    result += "ORT1         VARCHAR(50) NOT NULL,";
                    result += "STRAßE       VARCHAR(50) NOT NULL,";
                    result += "PLZ2         VARCHAR( 8) NOT NULL,";
                    result += "ORT2         VARCHAR(50) NOT NULL,";
                    result += "TELEFON      VARCHAR(25) NOT NULL,";
                    result += "TELEFAX      VARCHAR(50) NOT NULL,";
                    // The birthday is stored as FLOAT, not DATETIME, so readers must convert it
                    // consistently with the code that writes it. ANGELEGT is stored the same way.
                    result += "GEBURTSTAG   FLOAT   NOT NULL,";
                    result += "BERUF        VARCHAR(40) NOT NULL,";
                    result += "KUNDENNR     VARCHAR(40) NOT NULL,";
                    result += "ZAHLUNGSZIEL VARCHAR(40) NOT NULL,";
                    result += "INDEX1       INT  NOT NULL,";
                    result += "LEER         INT  NOT NULL,";
                    result += "ANGELEGT     FLOAT   NOT NULL,";
                    result += "BANK         VARCHAR(27) NOT NULL,";
                    result += "BLZ          VARCHAR( 8) NOT NULL,";
                    result += "KONTO        VARCHAR(15) NOT NULL,";
                    result += "KONTO_FORD   VARCHAR(15) NOT NULL,";
                    result += "KONTO_ERLÖSE VARCHAR(15) NOT NULL,";
                    result += "BRANCHE      VARCHAR(40) NOT NULL,";
                    result += "RESERVE1     VARCHAR(40) NOT NULL,";
                    result += "RESERVE2     VARCHAR(40) NOT NULL,";
                    // The last column closes the parenthesis. Any column appended after it must
                    // move the closing bracket and add a comma to the line before it.
                    result += "BEMERKUNG    TEXT     NOT NULL)";
                    break;
                // This text must stay in step with the server case above. A column added to only
                // one side makes the two stores differ.
                case DatenbankFormat.SQLCompact_5:
                    result += "(NR INT IDENTITY(1, 1) PRIMARY KEY  NOT NULL,";
                    result += "SCHLUESSEL   NVARCHAR(40) NOT NULL,";
                    result += "ANREDE       NVARCHAR(15) NOT NULL,";
                    result += "NACHNAME     NVARCHAR(30) NOT NULL,";
                    result += "VORNAME      NVARCHAR(30) NOT NULL,";
                    result += "TITEL        NVARCHAR(40) NOT NULL,";
                    result += "POSTFACH     NVARCHAR(10) NOT NULL,";
                    result += "PLZ1         NVARCHAR( 8) NOT NULL,";
                    result += "ORT1         NVARCHAR(50) NOT NULL,";
                    result += "STRAßE       NVARCHAR(50) NOT NULL,";
                    result += "PLZ2         NVARCHAR( 8) NOT NULL,";
                    result += "ORT2         NVARCHAR(50) NOT NULL,";
                    result += "TELEFON      NVARCHAR(25) NOT NULL,";
                    result += "TELEFAX      NVARCHAR(50) NOT NULL,";
                    result += "GEBURTSTAG   FLOAT   NOT NULL,";
                    result += "BERUF        NVARCHAR(40) NOT NULL,";
                    result += "KUNDENNR     NVARCHAR(40) NOT NULL,";
                    result += "ZAHLUNGSZIEL NVARCHAR(40) NOT NULL,";
                    result += "INDEX1       INT  NOT NULL,";
                    result += "LEER         INT  NOT NULL,";
                    result += "ANGELEGT     FLOAT   NOT NULL,";
                    result += "BANK         NVARCHAR(27) NOT NULL,";
                    result += "BLZ          NVARCHAR( 8) NOT NULL,";
                    result += "KONTO        NVARCHAR(15) NOT NULL,";
                    result += "KONTO_FORD   NVARCHAR(15) NOT NULL,";
                    result += "KONTO_ERLÖSE NVARCHAR(15) NOT NULL,";
                    result += "BRANCHE      NVARCHAR(40) NOT NULL,";
                    result += "RESERVE1     NVARCHAR(40) NOT NULL,";
                    result += "RESERVE2     NVARCHAR(40) NOT NULL,";
                    result += "BEMERKUNG    nTEXT     NOT NULL)";
                    break;
            }

            return result;
        }

        /// <summary>
        /// Each Tabelle_*_SQL method sets the command text, executes it and always closes the
        /// command in finally. On failure it logs the error and rethrows, so the false assignment
        /// in catch is never returned.
        /// </summary>
        private static bool Tabelle_FtpVerzeichnisse_SQL(System.Data.SqlClient.SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool result = true;
            try
            {
                cmd.CommandText = SQL_Text_FtpVerzeichnisse(LSQLServer);
                cmd.ExecuteNonQuery();
                result = true;
            }
            catch (Exception exc)
            {
                // This log entry carries the name of the document table method, not this one.
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_DOKUMENTE_SQL", exc);
                result = false;
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return result;
        }

        private static bool Tabelle_FtpServer_SQL(System.Data.SqlClient.SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool result = true;
            try
            {
                cmd.CommandText = SQL_Text_FtpServer(LSQLServer);
                cmd.ExecuteNonQuery();
                result = true;
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FTPServer_SQL", exc);
                result = false;
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return result;
        }

        private static bool Tabelle_Darlehensentwicklung_SQL(System.Data.SqlClient.SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool result = true;
            try
            {
                cmd.CommandText = SQL_Text_Darlehensentwicklung(LSQLServer);
                cmd.ExecuteNonQuery();
                result = true;
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Darlehensentwicklung_SQL", exc);
                result = false;
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return result;
        }

        private static bool Tabelle_Wiki_SQL(System.Data.SqlClient.SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool result = true;
            try
            {
                cmd.CommandText = SQL_Text_Wiki(LSQLServer);
                cmd.ExecuteNonQuery();
                result = true;
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Wiki_SQL", exc);
                result = false;
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return result;
        }

        private static bool Tabelle_DOKUMENTE_SQL(System.Data.SqlClient.SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool result = true;
            try
            {
                cmd.CommandText = SQL_Text_DOKUMENTE(LSQLServer);
                cmd.ExecuteNonQuery();
                result = true;
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_DOKUMENTE_SQL", exc);
                result = false;
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return result;
        }

        /// <summary>
        /// Runs the address DDL on a server connection. It does not check whether the table exists,
        /// so the caller must do that first, or the CREATE fails and is rethrown.
        /// </summary>
        private static bool Tabelle_DRAVENO_SQL(System.Data.SqlClient.SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool result = true;
            try
            {
                cmd.CommandText = SQL_Text_DRAVENO(LSQLServer);
                cmd.ExecuteNonQuery();
                result = true;
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_DRAVENO_SQL", exc);
                result = false;
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return result;
        }

        /// <summary>
        /// Creates the stock movement table only when TabelleExist reports it missing, so calling
        /// this on every start is harmless for an existing database. The result stays true when
        /// nothing had to be created. Errors are logged here and rethrown, so the caller sees the
        /// original exception, not a false return.
        /// </summary>
        private static bool Datenbank_TabellenCheck_LagerBewegungen(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool result = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLServer:
                    case DatenbankFormat.SQLServerExpress:
                        if (!FIMANDatenbank.TabelleExist("LagerBewegungen", LSQLServer))
                        {
                            // The command comes from Datenbank_openSql and is closed by the called
                            // method's finally block. Only the path that creates the table opens a
                            // connection.
                            SqlCommand cmd = FIMANDatenbank.Datenbank_openSql(LSQLServer);
                            // The client (LMandant) is passed only on the server path, because
                            // only the server variant applies its command timeout through
                            // GetTimeout.
                            result = Tabelle_LagerBEWEGUNGEN_SQL(cmd, LSQLServer, LMandant);
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        if (!FIMANDatenbank.TabelleExist("LagerBewegungen", LSQLServer))
                        {
                            SqlCeCommand cmdCe = FIMANDatenbank.Datenbank_openSqlCe(LSQLServer);
                            result = Tabelle_LagerBEWEGUNGEN_SqlCe(cmdCe, LSQLServer);
                        }
                        break;
                }

            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_LagerBewegungen", exc);
                throw;
            }

            return result;
        }

        /// <summary>
        /// Runs the server variant of the stock movement DDL. It returns true only after
        /// ExecuteNonQuery succeeds. Any failure is logged and rethrown, and the command is closed
        /// in every case.
        /// </summary>
        private static bool Tabelle_LagerBEWEGUNGEN_SQL(System.Data.SqlClient.SqlCommand cmd, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool result = false;
            try
            {
                cmd.CommandText = SQL_Text_LagerBEWEGUNGEN(LSQLServer);
                // The timeout is set after CommandText and before ExecuteNonQuery, so it applies
                // to this CREATE TABLE.
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.ExecuteNonQuery();
                result = true;
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_LagerBEWEGUNGEN_SQL", exc);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return result;
        }

        /// <summary>
        /// Builds the CREATE TABLE statement for the stock movement table. Column names and order
        /// match in both dialects, so code that reads movements by column works against either
        /// store. The differences are VARCHAR versus NVARCHAR for the notes column and NR_Bestand,
        /// which may be null only in the compact variant.
        /// </summary>
        private static string SQL_Text_LagerBEWEGUNGEN(SQLDatenbank LSQLServer)
        {
            string result = null;

            result = "CREATE TABLE LagerBewegungen ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLServer:
                case DatenbankFormat.SQLServerExpress:
                    result += "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    result += "NR_Bestand                   INT NOT NULL,";
                    result += "Anmerkungen                  VARCHAR(250) NOT NULL,";
                    result += "BewegungMenge                FLOAT NOT NULL,";
                    result += "BewegungPreis                FLOAT NOT NULL,";
                    result += "BewegungDatum                DATETIME NOT NULL)";
                    break;
                case DatenbankFormat.SQLCompact_5:
                    result += "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    result += "NR_Bestand                   INT,";
                    result += "Anmerkungen                  NVARCHAR(250) NOT NULL,";
                    result += "BewegungMenge                FLOAT NOT NULL,";
                    result += "BewegungPreis                FLOAT NOT NULL,";
                    result += "BewegungDatum                DATETIME NOT NULL)";
                    break;
            }

            return result;
        }

        /// <summary>
        /// Compact variant of the stock movement DDL. No timeout is applied here, unlike the server
        /// path.
        /// </summary>
        private static bool Tabelle_LagerBEWEGUNGEN_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool result = false;
            try
            {
                cmd.CommandText = SQL_Text_LagerBEWEGUNGEN(LSQLServer);
                cmd.ExecuteNonQuery();
                result = true;
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_LagerBEWEGUNGEN_SqlCe", exc);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return result;
        }

        /// <summary>
        /// Ensures the depreciation postings table exists. This table and FiBuAFA are checked by
        /// separate methods, and neither one creates the other.
        /// </summary>
        private static bool Datenbank_TabellenCheck_FiBuAFABuchungen(SQLDatenbank LSQLServer)
        {
            bool result = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLServer:
                    case DatenbankFormat.SQLServerExpress:
                        if (!FIMANDatenbank.TabelleExist("FiBuAFABuchungen", LSQLServer))
                        {
                            SqlCommand cmd = FIMANDatenbank.Datenbank_openSql(LSQLServer);
                            result = Tabelle_FiBuAFABuchungen_SQL(cmd, LSQLServer);
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        if (!FIMANDatenbank.TabelleExist("FiBuAFABuchungen", LSQLServer))
                        {
                            SqlCeCommand cmdCe = FIMANDatenbank.Datenbank_openSqlCe(LSQLServer);
                            result = Tabelle_FiBuAFABuchungen_SqlCe(cmdCe, LSQLServer);
                        }
                        break;
                }

            }
            catch (Exception exc)
            {
                // This log entry is written under the name of the FiBuAFA check, so entries from
                // both depreciation checks appear under one name.
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_FiBuAFA", exc);
                throw;
            }

            return result;
        }

        /// <summary>
        /// Ensures the depreciation asset table exists. The result is true when the table is
        /// already present and no DDL ran.
        /// </summary>
        private static bool Datenbank_TabellenCheck_FiBuAFA(SQLDatenbank LSQLServer)
        {
            bool result = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLServer:
                    case DatenbankFormat.SQLServerExpress:
                        if (!FIMANDatenbank.TabelleExist("FiBuAFA", LSQLServer))
                        {
                            SqlCommand cmd = FIMANDatenbank.Datenbank_openSql(LSQLServer);
                            result = Tabelle_FiBuAFA_SQL(cmd, LSQLServer);
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        if (!FIMANDatenbank.TabelleExist("FiBuAFA", LSQLServer))
                        {
                            SqlCeCommand cmdCe = FIMANDatenbank.Datenbank_openSqlCe(LSQLServer);
                            result = Tabelle_FiBuAFA_SqlCe(cmdCe, LSQLServer);
                        }
                        break;
                }

            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_FiBuAFA", exc);
                throw;
            }

            return result;
        }

        /// <summary>
        /// Defines the depreciation asset table. On SQL Server, af_Timestamp is a TIMESTAMP
        /// (rowversion) column that the server fills and changes on every update. The compact
        /// engine has no such type, so there it is a nullable DATETIME that nothing fills by
        /// itself. Code that relies on it to detect concurrent changes only works on the server
        /// variant.
        /// </summary>
        private static string SQL_Text_AFA(SQLDatenbank LSQLServer)
        {
            string result = null;

            result = "CREATE TABLE FiBuAFA ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLServer:
                case DatenbankFormat.SQLServerExpress:
                    result += "(NR                     INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    result += "BEZEICHNUNG             VARCHAR(40) NOT NULL,";
                    result += "KONTO                   VARCHAR(15) NOT NULL,";
                    result += "AFA_KONTO               VARCHAR(15) NOT NULL,";
                    result += "AB_TAG                  DATETIME NOT NULL,";
                    result += "AB_WERT                 FLOAT NOT NULL,";
                    result += "LAUFZEIT                FLOAT NOT NULL,";
                    result += "AFA_SATZ                FLOAT NOT NULL,";
                    result += "AFA_BETRAG              FLOAT NOT NULL,";
                    result += "AFA_ART                 INT NOT NULL,";
                    result += "HALB                    INT NOT NULL,";
                    result += "ZUSATZ                  INT NOT NULL,";
                    result += "RESTBUCHWERT            FLOAT NOT NULL,";
                    result += "MONATSAFA               INT NOT NULL,";
                    result += "af_Timestamp            TIMESTAMP,";
                    result += "DATUM_LETZTE_BUCHUNG    DATETIME NOT NULL)";
                    break;
                case DatenbankFormat.SQLCompact_5:
                    result += "(NR                     INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    result += "BEZEICHNUNG             NVARCHAR(40) NOT NULL,";
                    result += "KONTO                   NVARCHAR(15) NOT NULL,";
                    result += "AFA_KONTO               NVARCHAR(15) NOT NULL,";
                    result += "AB_TAG                  DATETIME NOT NULL,";
                    result += "AB_WERT                 FLOAT NOT NULL,";
                    result += "LAUFZEIT                FLOAT NOT NULL,";
                    result += "AFA_SATZ                FLOAT NOT NULL,";
                    result += "AFA_BETRAG              FLOAT NOT NULL,";
                    result += "AFA_ART                 INTEGER NOT NULL,";
                    result += "HALB                    INTEGER NOT NULL,";
                    result += "ZUSATZ                  INTEGER NOT NULL,";
                    result += "RESTBUCHWERT            FLOAT NOT NULL,";
                    result += "MONATSAFA               INTEGER NOT NULL,";
                    result += "af_Timestamp            DATETIME,";
                    result += "DATUM_LETZTE_BUCHUNG    DATETIME NOT NULL)";
                    break;
            }

            return result;
        }

        /// <summary>
        /// Each row links one depreciation asset (af_NR) to one journal posting (jo_NR) for a
        /// posting year. Buchungsjahr is text with room for four characters, for example "2024",
        /// not a number. Datum is the only column that may be null.
        /// </summary>
        private static string SQL_Text_AFABuchungen(SQLDatenbank LSQLServer)
        {
            string result = null;

            result = "CREATE TABLE FiBuAFABuchungen ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLServer:
                case DatenbankFormat.SQLServerExpress:
                    result += "(NR                     INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    result += "Buchungsjahr            VARCHAR(4) NOT NULL,";
                    result += "Datum                   DATETIME,";
                    result += "af_NR                   INT NOT NULL,";
                    result += "jo_NR                   INT NOT NULL)";
                    break;
                case DatenbankFormat.SQLCompact_5:
                    result += "(NR                     INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    result += "Buchungsjahr            NVARCHAR(4) NOT NULL,";
                    result += "Datum                   DATETIME,";
                    result += "af_NR                   INTEGER NOT NULL,";
                    result += "jo_NR                   INTEGER NOT NULL)";
                    break;
            }

            return result;
        }

        /// <summary>
        /// This checks again whether the table exists, even though the caller checked already. If
        /// the table appeared in the meantime, nothing is executed and the method returns false.
        /// The command is still closed by finally.
        /// </summary>
        private static bool Tabelle_FiBuAFABuchungen_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool result = false;
            try
            {
                if (!FIMANDatenbank.TabelleExist("FiBuAFABuchungen", LSQLServer))
                {
                    cmd.CommandText = SQL_Text_AFABuchungen(LSQLServer);
                    cmd.ExecuteNonQuery();
                    result = true;
                }
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FiBuAFABuchungen_SqlCe", exc);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return result;
        }

        /// <summary>
        /// Same guarded pattern as the postings table: it returns false, without error, when
        /// FiBuAFA already exists.
        /// </summary>
        private static bool Tabelle_FiBuAFA_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool result = false;
            try
            {
                if (!FIMANDatenbank.TabelleExist("FiBuAFA", LSQLServer))
                {
                    cmd.CommandText = SQL_Text_AFA(LSQLServer);
                    cmd.ExecuteNonQuery();
                    result = true;
                }
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FiBuAFA_SqlCe", exc);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return result;
        }

        /// <summary>
        /// The compact methods below do not test for existence either. The table must be missing
        /// when they are called.
        /// </summary>
        private static bool Tabelle_FtpVerzeichnisse_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool result = false;
            try
            {
                cmd.CommandText = SQL_Text_FtpVerzeichnisse(LSQLServer);
                cmd.ExecuteNonQuery();
                result = true;
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FtpVerzeichnisse_SqlCe", exc);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return result;
        }

        private static bool Tabelle_FtpServer_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool result = false;
            try
            {
                cmd.CommandText = SQL_Text_FtpServer(LSQLServer);
                cmd.ExecuteNonQuery();
                result = true;
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FtpServer_SqlCe", exc);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return result;
        }

        private static bool Tabelle_Wiki_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool result = false;
            try
            {
                cmd.CommandText = SQL_Text_Wiki(LSQLServer);
                cmd.ExecuteNonQuery();
                result = true;
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Wiki_SqlCe", exc);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return result;
        }

        private static bool Tabelle_Darlehensentwicklung_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool result = false;
            try
            {
                cmd.CommandText = SQL_Text_Darlehensentwicklung(LSQLServer);
                cmd.ExecuteNonQuery();
                result = true;
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Darlehensentwicklung_SqlCe", exc);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return result;
        }

        private static bool Tabelle_DOKUMENTE_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool result = false;
            try
            {
                cmd.CommandText = SQL_Text_DOKUMENTE(LSQLServer);
                cmd.ExecuteNonQuery();
                result = true;
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_DOKUMENTE_SqlCe", exc);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return result;
        }

        /// <summary>
        /// Compact address DDL. It uses the same text builder as the server path, which picks the
        /// NVARCHAR variant from the format.
        /// </summary>
        private static bool Tabelle_DRAVENO_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool result = false;
            try
            {
                cmd.CommandText = SQL_Text_DRAVENO(LSQLServer);
                cmd.ExecuteNonQuery();
                result = true;
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_DRAVENO_SqlCe", exc);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return result;
        }

        /// <summary>
        /// Ensures the posting journal exists, choosing a server or compact command by the database
        /// format.
        /// </summary>
        private static bool Datenbank_TabellenCheck_FiBuJOURNAL(SQLDatenbank LSQLServer)
        {
            bool result = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLServer:
                    case DatenbankFormat.SQLServerExpress:
                        if (!FIMANDatenbank.TabelleExist("FiBuJOURNAL", LSQLServer))
                        {
                            SqlCommand cmd = FIMANDatenbank.Datenbank_openSql(LSQLServer);
                            result = Tabelle_FiBuJOURNAL_SQL(cmd, LSQLServer);
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        if (!FIMANDatenbank.TabelleExist("FiBuJOURNAL", LSQLServer))
                        {
                            SqlCeCommand cmdCe = FIMANDatenbank.Datenbank_openSqlCe(LSQLServer);
                            result = Tabelle_FiBuJOURNAL_SqlCe(cmdCe, LSQLServer);
                        }
                        break;
                }

            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_FiBuJOURNAL", exc);
                throw;
            }

            return result;
        }

        /// <summary>
        /// Ensures the temporary journal table exists. It has the same layout as the main journal,
        /// because both use SQL_Text_Journal.
        /// </summary>
        private static bool Datenbank_TabellenCheck_FiBuJournalTemporary(SQLDatenbank LSQLServer)
        {
            bool result = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLServer:
                    case DatenbankFormat.SQLServerExpress:
                        if (!FIMANDatenbank.TabelleExist("FiBuJournalTemporary", LSQLServer))
                        {
                            SqlCommand cmd = FIMANDatenbank.Datenbank_openSql(LSQLServer);
                            result = Tabelle_FiBuJournalTemporary_SQL(cmd, LSQLServer);
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        if (!FIMANDatenbank.TabelleExist("FiBuJournalTemporary", LSQLServer))
                        {
                            SqlCeCommand cmdCe = FIMANDatenbank.Datenbank_openSqlCe(LSQLServer);
                            result = Tabelle_FiBuJournalTemporary_SqlCe(cmdCe, LSQLServer);
                        }
                        break;
                }

            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_FiBuJournalTemporary", exc);
                throw;
            }

            return result;
        }

        /// <summary>
        /// The table name is passed in square brackets, so the shared builder quotes it as a single
        /// identifier in both dialects.
        /// </summary>
        private static string SQL_Text_JournalTemporary(SQLDatenbank LSQLServer)
        {
            return SQL_Text_Journal(LSQLServer, "[FiBuJournalTemporary]");
        }

        /// <summary>
        /// Shares one definition with the temporary journal, so a column change there reaches both
        /// tables at once.
        /// </summary>
        private static string SQL_Text_JOURNAL(SQLDatenbank LSQLServer)
        {
            return SQL_Text_Journal(LSQLServer, "[FiBuJOURNAL]");
        }
    }
}
