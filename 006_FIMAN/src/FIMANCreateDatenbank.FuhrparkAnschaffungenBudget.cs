using System;
using System.Data.Odbc;
using System.Data.SqlClient;
using System.Reflection;
using System.Windows.Forms;

//wird gebraucht zum erstellen einer Datenbank
namespace FIMAN
{
    public partial class FIMANCreateDatenbank
    {
        /// <summary>
        /// Builds the CREATE TABLE statement for the monthly closing totals. An unknown format
        /// falls through the switch and returns only the "CREATE TABLE [name] " prefix, with no
        /// column list, so executing it fails on the server rather than creating an empty table.
        /// </summary>
        private static string SQL_Text_FiBuMonatsabschlussGesamtSummen(SQLDatenbank LSQLServer)
        {
            var Result = "";

            Result = "CREATE TABLE [FiBuMonatsabschlussGesamtSummen] ";

            // Both branches currently emit identical column lists. They are kept apart so a type
            // change for the compact file database can be made without touching the server schema.
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLServer:
                case DatenbankFormat.SQLServer_BACPAC:
                    Result = Result + "(ID                              INT IDENTITY(1,1) PRIMARY KEY Not NULL,";
                    // The booking year is stored as text of at most four characters, for example
                    // "2024", not as a number. Filters on this column must compare strings.
                    Result = Result + "Buchungsjahr                     NVARCHAR(4) Not NULL,";
                    Result = Result + "Monat                            INT Not NULL,";
                    Result = Result + "SummeSoll                        FLOAT Not NULL,";
                    Result = Result + "SummeHaben                       FLOAT Not NULL,";

                    Result = Result + "Datum                            DATETIME Not NULL,";
                    // A TIMESTAMP column is filled by the database on every insert and update, so
                    // the application never writes it. It stays nullable here because the value is
                    // generated, not supplied.
                    Result = Result + "Timestamp                        TIMESTAMP)";
                    break;

                case DatenbankFormat.SQLCompact_5:
                    Result = Result + "(ID                              INT IDENTITY(1,1) PRIMARY KEY Not NULL,";
                    Result = Result + "Buchungsjahr                     NVARCHAR(4) Not NULL,";
                    Result = Result + "Monat                            INT Not NULL,";
                    Result = Result + "SummeSoll                        FLOAT Not NULL,";
                    Result = Result + "SummeHaben                       FLOAT Not NULL,";
                    Result = Result + "Datum                            DATETIME Not NULL,";
                    Result = Result + "Timestamp                        TIMESTAMP)";
                    break;
            }
            return Result;
        }


        /// <summary>
        /// Runs the CREATE TABLE for the monthly closing totals on an already opened server
        /// command. It returns true only when the statement ran; any failure is logged and
        /// rethrown, so false is never returned to a caller.
        /// </summary>
        private static Boolean Tabelle_FiBuMonatsabschlussGesamtSummen_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            var Result = false;

            try
            {
                cmd.CommandText = SQL_Text_FiBuMonatsabschlussGesamtSummen(LSQLServer);

                cmd.ExecuteNonQuery();

                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", MethodBase.GetCurrentMethod().Name.ToString(), ex);
                throw;
            }
            finally
            {
                // The command is closed in finally so the connection is released even when the
                // CREATE fails and the exception is rethrown.
                FIMANDatenbank.CloseDB(cmd);
            }

            return Result;
        }

        /// <summary>
        /// Creates the fleet expenses table only when it does not exist yet, so calling this on
        /// every start is harmless. The result stays true when the table already exists or the
        /// format matches no case, and false is never produced because errors are rethrown.
        /// </summary>
        private static Boolean Datenbank_TabellenCheck_FuhrparkAusgaben(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            var Result = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLServer:
                    case DatenbankFormat.SQLServer_BACPAC:

                        // The existence check comes before opening a connection, so no command is
                        // opened when nothing needs to be created.
                        if (FIMANDatenbank.TabelleExist("FuhrparkAusgaben", LSQLServer) == false)
                        {
                            // The command is opened inline and handed over; the called method
                            // closes it in its finally block, so it must not be reused after this
                            // call.
                            Result = Tabelle_FuhrparkAUSGABEN_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }

                        break;

                    case DatenbankFormat.SQLCompact_5:

                        if (FIMANDatenbank.TabelleExist("FuhrparkAusgaben", LSQLServer) == false)
                        {
                            // The compact database needs its own command type, so this branch
                            // opens a compact command instead of a server command.
                            Result = Tabelle_FuhrparkAUSGABEN_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }

                        break;
                }
            }
            catch (Exception ex)
            {
                // Errors are logged under this method's name and then rethrown, so the caller
                // still sees the original exception.
                FIMANLogging.WriteErrorLog("ERROR", MethodBase.GetCurrentMethod().Name.ToString(), ex);
                throw;
            }

            return Result;
        }



        /// <summary>
        /// Executes the fleet expenses DDL on a server command and always closes the command,
        /// whether the statement succeeds or throws.
        /// </summary>
        private static Boolean Tabelle_FuhrparkAUSGABEN_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            var Result = false;

            try
            {
                cmd.CommandText = SQL_Text_FuhrparkAUSGABEN(LSQLServer);

                cmd.ExecuteNonQuery();

                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", MethodBase.GetCurrentMethod().Name.ToString(), ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return Result;
        }
        /// <summary>
        /// Creates the budget table when missing, following the same check-then-create order as the
        /// other table checks. An existing table is left untouched; its columns are not compared
        /// with the definition below.
        /// </summary>
        private static Boolean Datenbank_TabellenCheck_BUDGET(SQLDatenbank LSQLServer)
        {
            var Result = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLServer:
                    case DatenbankFormat.SQLServer_BACPAC:

                        var TabelleBUDGETExist = FIMANDatenbank.TabelleExist("BUDGET", LSQLServer);

                        if (TabelleBUDGETExist == false)
                        {
                            Result = Tabelle_BUDGET_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }

                        break;

                    case DatenbankFormat.SQLCompact_5:

                        // A second variable is needed because the names declared in the cases of
                        // one switch share a single scope.
                        var TabelleBUDGETExist2 = FIMANDatenbank.TabelleExist("BUDGET", LSQLServer);

                        if (TabelleBUDGETExist2 == false)
                        {
                            Result = Tabelle_BUDGET_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }

                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", MethodBase.GetCurrentMethod().Name.ToString(), ex);
                throw;
            }

            return Result;
        }

        /// <summary>
        /// Server variant of the budget creation. It takes ownership of the command and closes it
        /// in finally.
        /// </summary>
        private static Boolean Tabelle_BUDGET_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            var Result = false;

            try
            {
                String SQLString;

                SQLString = SQL_Text_BUDGET(LSQLServer);

                cmd.CommandText = SQLString;
                cmd.ExecuteNonQuery();
                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", MethodBase.GetCurrentMethod().Name.ToString(), ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return Result;
        }

        /// <summary>
        /// Builds the budget DDL. The server variant uses VARCHAR while the compact variant uses
        /// NVARCHAR, so text columns hold non-Unicode data on the server and Unicode in the file
        /// database. Lengths match in both: KONTO 15, the others 40 characters.
        /// </summary>
        private static String SQL_Text_BUDGET(SQLDatenbank LSQLServer)
        {
            var Result = "";

            Result = "CREATE TABLE BUDGET ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLServer:
                case DatenbankFormat.SQLServer_BACPAC:
                    // NR is an identity column that starts at 1 and increments by 1, so inserts
                    // must not supply it.
                    Result = Result + "(NR INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    Result = Result + "JAHR                         INT NOT NULL,";
                    Result = Result + "MONAT                        INT NOT NULL,";
                    Result = Result + "KONTO                        VARCHAR(15) NOT NULL,";
                    Result = Result + "KURZZEICHEN                  VARCHAR(40) NOT NULL,";
                    Result = Result + "BETRAG_PLANUNG               FLOAT NOT NULL,";
                    Result = Result + "BETRAG_IST                   FLOAT NOT NULL,";
                    Result = Result + "TEXT1                        VARCHAR(40) NOT NULL,";
                    Result = Result + "TEXT2                        VARCHAR(40) NOT NULL,";
                    Result = Result + "TEXT3                        VARCHAR(40) NOT NULL,";
                    Result = Result + "ART                          INT NOT NULL,";
                    // All columns are NOT NULL, including the reserve fields, so every insert has
                    // to provide a value such as 0 for them.
                    Result = Result + "RESERVE1                     INT NOT NULL,";
                    Result = Result + "RESERVE2                     FLOAT NOT NULL)";

                    break;

                case DatenbankFormat.SQLCompact_5:
                    Result = Result + "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    Result = Result + "JAHR                         INT NOT NULL,";
                    Result = Result + "MONAT                        INT NOT NULL,";
                    Result = Result + "KONTO                        NVARCHAR(15) NOT NULL,";
                    Result = Result + "KURZZEICHEN                  NVARCHAR(40) NOT NULL,";
                    Result = Result + "BETRAG_PLANUNG               FLOAT NOT NULL,";
                    Result = Result + "BETRAG_IST                   FLOAT NOT NULL,";
                    Result = Result + "TEXT1                        NVARCHAR(40) NOT NULL,";
                    Result = Result + "TEXT2                        NVARCHAR(40) NOT NULL,";
                    Result = Result + "TEXT3                        NVARCHAR(40) NOT NULL,";
                    Result = Result + "ART                          INT NOT NULL,";
                    Result = Result + "RESERVE1                     INT NOT NULL,";
                    Result = Result + "RESERVE2                     FLOAT NOT NULL)";
                    break;
            }

            return Result;
        }

        /// <summary>
        /// Compact variant of the budget creation. It uses the same text builder, which switches on
        /// the format, so the command type and LSQLServer.SQLDatenbankFormat have to agree.
        /// </summary>
        private static Boolean Tabelle_BUDGET_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            var Result = false;

            try
            {
                String SQLString;

                SQLString = SQL_Text_BUDGET(LSQLServer);

                cmd.CommandText = SQLString;
                cmd.ExecuteNonQuery();
                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", MethodBase.GetCurrentMethod().Name.ToString(), ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return Result;
        }


        /// <summary>
        /// Builds the fleet expenses DDL. The compact variant uses nTEXT where the server uses
        /// TEXT, because the compact database works with Unicode text types.
        /// </summary>
        private static String SQL_Text_FuhrparkAUSGABEN(SQLDatenbank LSQLServer)
        {
            var Result = "";

            Result = "CREATE TABLE [FuhrparkAusgaben] ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLServer:
                case DatenbankFormat.SQLServer_BACPAC:
                    Result = Result + "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    Result = Result + "NR_Fuhrpark                  INT NOT NULL,";
                    Result = Result + "QUELLE                       VARCHAR(40) NOT NULL,";
                    Result = Result + "ANMERKUNGEN                  TEXT NOT NULL,";
                    Result = Result + "AUSGABE                      FLOAT NOT NULL,";
                    Result = Result + "VERBINDLICHKEIT              FLOAT NOT NULL,";
                    Result = Result + "GEZAHLTE_VERBINDLICHKEIT     FLOAT NOT NULL,";
                    // The column name contains an umlaut; because the statement is passed as a
                    // .NET string, the name reaches the database as Unicode. Queries must spell it
                    // exactly the same way.
                    Result = Result + "RÜCKSTAND_VERBINDLICHKEIT    FLOAT NOT NULL,";
                    Result = Result + "DATUM_FORDERUNG              DATETIME NOT NULL,";
                    Result = Result + "DATUM_ZAHLUNGSAUSGANG        DATETIME NOT NULL,";
                    Result = Result + "KONTO_SOLL                   VARCHAR(40) NOT NULL,";
                    Result = Result + "KONTO_HABEN                  VARCHAR(40) NOT NULL)";
                    break;

                case DatenbankFormat.SQLCompact_5:
                    Result = Result + "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    Result = Result + "NR_Fuhrpark                  INT NOT NULL,";
                    Result = Result + "QUELLE                       NVARCHAR(40) NOT NULL,";
                    Result = Result + "ANMERKUNGEN                  nTEXT NOT NULL,";
                    Result = Result + "AUSGABE                      FLOAT NOT NULL,";
                    Result = Result + "VERBINDLICHKEIT              FLOAT NOT NULL,";
                    Result = Result + "GEZAHLTE_VERBINDLICHKEIT     FLOAT NOT NULL,";
                    Result = Result + "RÜCKSTAND_VERBINDLICHKEIT    FLOAT NOT NULL,";
                    Result = Result + "DATUM_FORDERUNG              DATETIME NOT NULL,";
                    Result = Result + "DATUM_ZAHLUNGSAUSGANG        DATETIME NOT NULL,";
                    Result = Result + "KONTO_SOLL                   NVARCHAR(40) NOT NULL,";
                    Result = Result + "KONTO_HABEN                  NVARCHAR(40) NOT NULL)";
                    break;
            }

            return Result;
        }




        /// <summary>
        /// Compact variant of the fleet expenses creation; it closes the command in finally, just
        /// like the server variant.
        /// </summary>
        private static Boolean Tabelle_FuhrparkAUSGABEN_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            var Result = false;

            try
            {
                cmd.CommandText = SQL_Text_FuhrparkAUSGABEN(LSQLServer);
                cmd.ExecuteNonQuery();
                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", MethodBase.GetCurrentMethod().Name.ToString(), ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return Result;
        }


        /// <summary>
        /// Builds the DDL for property acquisitions. The table name is ANSCHAFFUNGEN without a
        /// property prefix, while the fleet acquisitions table below has its own name, so the two
        /// never collide.
        /// </summary>
        private static String SQL_Text_ImmobilienANSCHAFFUNGEN(SQLDatenbank LSQLServer)
        {
            var Result = "";

            Result = "CREATE TABLE ANSCHAFFUNGEN ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLServer:
                case DatenbankFormat.SQLServer_BACPAC:
                    Result = Result + "(NR INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    Result = Result + "NR_IMMOBILIE                 INT NOT NULL,";
                    Result = Result + "QUELLE                       VARCHAR(40) NOT NULL,";
                    Result = Result + "ANMERKUNGEN                  TEXT NOT NULL,";
                    Result = Result + "AUSGABE                      FLOAT NOT NULL,";
                    Result = Result + "VERBINDLICHKEIT              FLOAT NOT NULL,";
                    Result = Result + "GEZAHLTE_VERBINDLICHKEIT     FLOAT NOT NULL,";
                    Result = Result + "RÜCKSTAND_VERBINDLICHKEIT    FLOAT NOT NULL,";
                    Result = Result + "DATUM_FORDERUNG              DATETIME NOT NULL,";
                    Result = Result + "DATUM_ZAHLUNGSAUSGANG        DATETIME NOT NULL,";
                    Result = Result + "KONTO_SOLL                   VARCHAR(40) NOT NULL,";
                    Result = Result + "KONTO_HABEN                  VARCHAR(40) NOT NULL)";
                    break;

                case DatenbankFormat.SQLCompact_5:
                    Result = Result + "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    Result = Result + "NR_IMMOBILIE                 INT NOT NULL,";
                    Result = Result + "QUELLE                       NVARCHAR(40) NOT NULL,";
                    Result = Result + "ANMERKUNGEN                  nTEXT NOT NULL,";
                    Result = Result + "AUSGABE                      FLOAT NOT NULL,";
                    Result = Result + "VERBINDLICHKEIT              FLOAT NOT NULL,";
                    Result = Result + "GEZAHLTE_VERBINDLICHKEIT     FLOAT NOT NULL,";
                    Result = Result + "RÜCKSTAND_VERBINDLICHKEIT    FLOAT NOT NULL,";
                    Result = Result + "DATUM_FORDERUNG              DATETIME NOT NULL,";
                    Result = Result + "DATUM_ZAHLUNGSAUSGANG        DATETIME NOT NULL,";
                    Result = Result + "KONTO_SOLL                   NVARCHAR(40) NOT NULL,";
                    Result = Result + "KONTO_HABEN                  NVARCHAR(40) NOT NULL)";
                    break;
            }

            return Result;
        }

        /// <summary>
        /// Fleet acquisitions use the same columns as property acquisitions, except that
        /// NR_Fuhrpark takes the place of NR_IMMOBILIE.
        /// </summary>
        private static String SQL_Text_FuhrparkANSCHAFFUNGEN(SQLDatenbank LSQLServer)
        {
            var Result = "";

            Result = "CREATE TABLE [FuhrparkANSCHAFFUNGEN] ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLServer:
                case DatenbankFormat.SQLServer_BACPAC:
                    Result = Result + "(NR INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    Result = Result + "NR_Fuhrpark                  INT NOT NULL,";
                    Result = Result + "QUELLE                       VARCHAR(40) NOT NULL,";
                    Result = Result + "ANMERKUNGEN                  TEXT NOT NULL,";
                    Result = Result + "AUSGABE                      FLOAT NOT NULL,";
                    Result = Result + "VERBINDLICHKEIT              FLOAT NOT NULL,";
                    Result = Result + "GEZAHLTE_VERBINDLICHKEIT     FLOAT NOT NULL,";
                    Result = Result + "RÜCKSTAND_VERBINDLICHKEIT    FLOAT NOT NULL,";
                    Result = Result + "DATUM_FORDERUNG              DATETIME NOT NULL,";
                    Result = Result + "DATUM_ZAHLUNGSAUSGANG        DATETIME NOT NULL,";
                    Result = Result + "KONTO_SOLL                   VARCHAR(40) NOT NULL,";
                    Result = Result + "KONTO_HABEN                  VARCHAR(40) NOT NULL)";
                    break;

                case DatenbankFormat.SQLCompact_5:
                    Result = Result + "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    Result = Result + "NR_Fuhrpark                  INT NOT NULL,";
                    Result = Result + "QUELLE                       NVARCHAR(40) NOT NULL,";
                    Result = Result + "ANMERKUNGEN                  nTEXT NOT NULL,";
                    Result = Result + "AUSGABE                      FLOAT NOT NULL,";
                    Result = Result + "VERBINDLICHKEIT              FLOAT NOT NULL,";
                    Result = Result + "GEZAHLTE_VERBINDLICHKEIT     FLOAT NOT NULL,";
                    Result = Result + "RÜCKSTAND_VERBINDLICHKEIT    FLOAT NOT NULL,";
                    Result = Result + "DATUM_FORDERUNG              DATETIME NOT NULL,";
                    Result = Result + "DATUM_ZAHLUNGSAUSGANG        DATETIME NOT NULL,";
                    Result = Result + "KONTO_SOLL                   NVARCHAR(40) NOT NULL,";
                    Result = Result + "KONTO_HABEN                  NVARCHAR(40) NOT NULL)";
                    break;
            }

            return Result;
        }

        /// <summary>
        /// Server execution for property acquisitions; the command is closed in finally whatever
        /// the outcome.
        /// </summary>
        private static Boolean Tabelle_ImmobilienANSCHAFFUNGEN_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            var Result = false;

            try
            {
                cmd.CommandText = SQL_Text_ImmobilienANSCHAFFUNGEN(LSQLServer);

                cmd.ExecuteNonQuery();

                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", MethodBase.GetCurrentMethod().Name.ToString(), ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return Result;
        }

        /// <summary>
        /// Server execution for fleet acquisitions; the command is closed in finally whatever the
        /// outcome.
        /// </summary>
        private static Boolean Tabelle_FuhrparkANSCHAFFUNGEN_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            var Result = false;

            try
            {
                cmd.CommandText = SQL_Text_FuhrparkANSCHAFFUNGEN(LSQLServer);

                cmd.ExecuteNonQuery();

                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", MethodBase.GetCurrentMethod().Name.ToString(), ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return Result;
        }

        /// <summary>
        /// Compact execution for property acquisitions; the text builder picks the column types
        /// from the format stored in LSQLServer.
        /// </summary>
        private static Boolean Tabelle_ImmobilienANSCHAFFUNGEN_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            var Result = false;

            try
            {
                cmd.CommandText = SQL_Text_ImmobilienANSCHAFFUNGEN(LSQLServer);

                cmd.ExecuteNonQuery();

                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", MethodBase.GetCurrentMethod().Name.ToString(), ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return Result;
        }

        /// <summary>
        /// Compact execution for fleet acquisitions; it logs any error and then rethrows it.
        /// </summary>
        private static Boolean Tabelle_FuhrparkANSCHAFFUNGEN_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            var Result = false;

            try
            {
                cmd.CommandText = SQL_Text_FuhrparkANSCHAFFUNGEN(LSQLServer);

                cmd.ExecuteNonQuery();

                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", MethodBase.GetCurrentMethod().Name.ToString(), ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return Result;
        }

        /// <summary>
        /// Server execution for the fleet master table; it takes ownership of the command and
        /// closes it.
        /// </summary>
        private static Boolean Tabelle_Fuhrpark_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            var Result = false;

            try
            {
                cmd.CommandText = SQL_Text_Fuhrpark(LSQLServer);
                cmd.ExecuteNonQuery();
                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", MethodBase.GetCurrentMethod().Name.ToString(), ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return Result;
        }
        /// <summary>
        /// Builds the fleet master table DDL. Purchase amounts are FLOAT, and the image and
        /// description go into TEXT/nTEXT columns, which have no length limit in this definition.
        /// </summary>
        private static String SQL_Text_Fuhrpark(SQLDatenbank LSQLServer)
        {
            var Result = "";

            Result = "CREATE TABLE Fuhrpark ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLServer:
                case DatenbankFormat.SQLServer_BACPAC:
                    Result = Result + "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    Result = Result + "NAME                         VARCHAR(40) NOT NULL,";
                    Result = Result + "Fuhrpark                    VARCHAR(40) NOT NULL,";
                    Result = Result + "INFO                         TEXT NOT NULL,";
                    Result = Result + "KAUFSUMME                    FLOAT NOT NULL,";
                    Result = Result + "PROVISION                    FLOAT NOT NULL,";
                    Result = Result + "GESAMTE_KAUFSUMME            FLOAT NOT NULL,";
                    // The server variant spells the dealer columns in upper case and the compact
                    // variant in mixed case. Column names are usually case-insensitive under the
                    // default collation, but that depends on the database settings.
                    Result = Result + "HAENDLER                   VARCHAR(120) NOT NULL,";
                    Result = Result + "HAENDLER_ADRESSE_DRAVENO    VARCHAR(40) NOT NULL,";
                    Result = Result + "ART_Fuhrpark                VARCHAR(120) NOT NULL,";
                    Result = Result + "BILD                         TEXT NOT NULL,";
                    Result = Result + "BESCHREIBUNG                 TEXT NOT NULL,";
                    Result = Result + "DATUM_KAUF                   DATETIME NOT NULL,";
                    Result = Result + "KENNUNG                      INT NOT NULL)";
                    break;

                case DatenbankFormat.SQLCompact_5:
                    Result = Result + "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    Result = Result + "NAME                         NVARCHAR(40) NOT NULL,";
                    Result = Result + "Fuhrpark                     NVARCHAR(40) NOT NULL,";
                    Result = Result + "INFO                         nTEXT NOT NULL,";
                    Result = Result + "KAUFSUMME                    FLOAT NOT NULL,";
                    Result = Result + "PROVISION                    FLOAT NOT NULL,";
                    Result = Result + "GESAMTE_KAUFSUMME            FLOAT NOT NULL,";
                    Result = Result + "Haendler                     NVARCHAR(120) NOT NULL,";
                    Result = Result + "Haendler_ADRESSE_DRAVENO      NVARCHAR(40) NOT NULL,";
                    Result = Result + "ART_Fuhrpark                 NVARCHAR(120) NOT NULL,";
                    Result = Result + "BILD                         nTEXT NOT NULL,";
                    Result = Result + "BESCHREIBUNG                 nTEXT NOT NULL,";
                    Result = Result + "DATUM_KAUF                   DATETIME NOT NULL,";
                    Result = Result + "KENNUNG                      INT NOT NULL)";
                    break;
            }



            return Result;
        }

        /// <summary>
        /// Compact execution for the fleet master table; it closes the command in finally.
        /// </summary>
        private static Boolean Tabelle_Fuhrpark_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            var Result = false;

            try
            {
                cmd.CommandText = SQL_Text_Fuhrpark(LSQLServer);
                cmd.ExecuteNonQuery();
                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", MethodBase.GetCurrentMethod().Name.ToString(), ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return Result;
        }


        /// <summary>
        /// Creates the fleet master table when missing. LMandant is not used in the shown code, so
        /// the table is checked and created the same way for every Mandant.
        /// </summary>
        private static Boolean Datenbank_TabellenCheck_Fuhrpark(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            var Result = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLServer:
                    case DatenbankFormat.SQLServer_BACPAC:

                        if (FIMANDatenbank.TabelleExist("Fuhrpark", LSQLServer) == false)
                        {
                            Result = Tabelle_Fuhrpark_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }

                        break;

                    case DatenbankFormat.SQLCompact_5:

                        if (FIMANDatenbank.TabelleExist("Fuhrpark", LSQLServer) == false)
                        {
                            // The command is stored in a variable first; the called method closes
                            // it, so it is not touched after this call.
                            var cmd = FIMANDatenbank.Datenbank_openSqlCe(LSQLServer);

                            Result = Tabelle_Fuhrpark_SqlCe(cmd, LSQLServer);
                        }

                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", MethodBase.GetCurrentMethod().Name.ToString(), ex);
                throw;
            }

            return Result;
        }
    }
}
