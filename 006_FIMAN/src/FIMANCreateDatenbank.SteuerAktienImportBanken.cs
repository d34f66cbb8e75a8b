using System;
using System.Net.Http;
using System.Windows.Forms;
using FIMAN;
using System.Data.SqlServerCe;
using System.Data.SqlClient;
using System.Resources;
using Newtonsoft.Json;
using System.Data.Common;
using ObteNix;
using System.Security.Policy;
using Microsoft.Win32;
using System.Management;
using System.Net.Http.Headers;
using System.Security.Cryptography;
using ExcelDataReader;
using System.Windows.Forms.DataVisualization.Charting;
using System.Windows.Forms.VisualStyles;
using HtmlAgilityPack;

namespace FIMAN
{
    public partial class FIMANCreateDatenbank
    {
        /// <summary>
        /// Creates EStSteuerErklaerung on a SQL Server Compact database without checking first
        /// whether the table exists. The caller must make sure it is missing, or CREATE TABLE fails
        /// and the exception is rethrown. The method either returns true or throws, so a caller
        /// never gets false back from it.
        /// </summary>
        static private bool Tabelle_EStSteuerErklaerung_SqlCe(SqlCeCommand MyOLEDbCommand, SQLDatenbank LSQLServer)
        {
            bool flow = false;
            try
            {
                /// SQLCompact_5
                MyOLEDbCommand.CommandText = SQL_Text_EStSteuerErklaerung(LSQLServer);
                // The CREATE statement runs on the command's current connection. This method
                // neither opens nor closes it; the caller owns the connection.
                MyOLEDbCommand.ExecuteNonQuery();
                flow = true;
            }
            catch (System.Exception ex)
            {
                // The error is logged and then rethrown unchanged, so the caller still sees the
                // original exception and stack trace.
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_EStSteuerErklaerung_SqlCe", ex);
                throw;
            }
            return flow;
        }

        /// <summary>
        /// This is the full SQL Server counterpart of Tabelle_EStSteuerErklaerung_SqlCe. It uses
        /// the same table text and also has no existence check. It sets the command timeout for the
        /// mandant before running the statement. Only this server path does that; the Compact path
        /// does not.
        /// </summary>
        static private bool Tabelle_EStSteuerErklaerung_SQL(SqlCommand cmd, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool flow = false;
            try
            {
                cmd.CommandText = SQL_Text_EStSteuerErklaerung(LSQLServer);
                // The timeout has to be set before ExecuteNonQuery. Setting it afterwards would
                // have no effect on this CREATE.
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.ExecuteNonQuery();
                flow = true;
            }
            catch (System.Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_EStSteuerErklaerung_SQL", ex);
                throw;
            }
            return flow;
        }
        /// <summary>
        /// Creates AKTIEN_KATEGORIEN on SQL Server Compact only if it is missing. It returns true
        /// both when the table is created and when it already exists. So true here means "table is
        /// present", not "table was created now".
        /// </summary>
        static private bool Tabelle_AKTIEN_KATEGORIEN_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool flow = false;
            if (FIMANDatenbank.TabelleExist("AKTIEN_KATEGORIEN", LSQLServer) == false)
            {
                try
                {

                    cmd.CommandText = FIMANCreateDatenbank.SQL_Text_AKTIENKATEGORIEN(LSQLServer);
                    cmd.ExecuteNonQuery();
                    flow = true;
                }
                catch (System.Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIEN_KATEGORIEN_SqlCe", ex);
                    throw;
                }
                finally
                {
                    // The command is closed only when a CREATE was attempted. In the branch where
                    // the table already exists, the command is left as the caller passed it.
                    FIMANDatenbank.CloseDB(cmd);
                }
            }
            else
            {
                flow = true;
            }
            return flow;
        }
        /// <summary>
        /// AKTIENIMPORTkgv
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        static private bool Tabelle_AKTIENIMPORTkgv_Sql(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            // Unlike the AKTIEN_KATEGORIEN variant, this method returns false when the table
            // already exists. A false result therefore does not signal an error; real failures
            // throw.
            bool flow = false;
            if (FIMANDatenbank.TabelleExist("AKTIENIMPORTkgv", LSQLServer) == false)
            {
                try
                {
                    cmd.CommandText = FIMANCreateDatenbank.SQL_Text_AKTIENIMPORTkgv(LSQLServer);
                    cmd.ExecuteNonQuery();
                    flow = true;
                }
                catch (System.Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIENIMPORTkgv_Sql", ex);
                    throw;
                }
                finally
                {
                    // Runs after both success and failure, so the command is released even when
                    // CREATE throws.
                    FIMANDatenbank.CloseDB(cmd);
                }
            }
            return flow;
        }
        /// <summary>
        /// SQL-Feld double anfügen
        /// </summary>
        /// <param name="LStr_FeldName"></param>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        static private bool DB_DatenbankAnlegen_Testen_Feld_Double(string LStr_Tabelle, string LStr_FeldName, SQLDatenbank LSQLServer
            , bool LBoo_TimeOut_pruefen)
        {
            // Adds a FLOAT column to a table if that column does not exist yet. If the column
            // exists, it is only registered through DB_DatenbankTest_Feld_Aufnahme and the method
            // returns true without touching the database. On failure it logs the error and
            // rethrows.
            bool flow = false;
            if (FieldExist(LStr_Tabelle, LStr_FeldName, LSQLServer) == true)
            {
                // The registration happens only in the "already exists" branch. A column that is
                // newly added below is not passed to DB_DatenbankTest_Feld_Aufnahme by this
                // method.
                DB_DatenbankTest_Feld_Aufnahme(LStr_Tabelle, LStr_FeldName);
                return true;
            }
            else
            {
                // The connection is fetched before the switch but opened only after the statement
                // text has been built.
                DbConnection conn = FIMANDatenbank.GetConnection(LSQLServer);
                DbCommand cmd = null;
                try
                {
                    string strSQLCommand = "";
                    switch (LSQLServer.SQLDatenbankFormat)
                    {
                        case DatenbankFormat.SQL2005Express_1:
                        case DatenbankFormat.SQL2005Server_2:
                            // Table and column names are concatenated straight into the SQL text,
                            // so both must already be valid SQL identifiers. For example, table
                            // "AKTIENIMPORTkgv" and field "KGV2" give "ALTER TABLE AKTIENIMPORTkgv
                            // ADD KGV2 FLOAT". The new column has no NOT NULL and no default, so
                            // rows that already exist get NULL in it. Readers of the column must
                            // handle NULL, even though the CREATE TABLE texts declare every column
                            // NOT NULL.
                            strSQLCommand = "ALTER TABLE " + LStr_Tabelle + " ADD " + LStr_FeldName + " FLOAT";
                            break;
                        case DatenbankFormat.SQLCompact_5:
                            // SQL Server Compact accepts the same ALTER TABLE ... ADD ... FLOAT
                            // syntax, so both branches produce identical text.
                            strSQLCommand = "ALTER TABLE " + LStr_Tabelle + " ADD " + LStr_FeldName + " FLOAT";
                            break;
                        // For keineDatenbank_0 and any unknown format, strSQLCommand stays the
                        // empty string it was initialised with.
                        case DatenbankFormat.keineDatenbank_0:
                            break;
                        default:
                            break;
                    }

                    FIMANDatenbank.conOpen(conn);
                    cmd = FIMANDatenbank.Command(LSQLServer);
                    // The command is bound to the connection opened just above. The ALTER runs on
                    // that connection, not on any connection the command may have had before.
                    cmd.Connection = conn;
                    cmd.CommandText = strSQLCommand;
                    cmd.ExecuteNonQuery();
                    flow = true;
                }
                catch (System.Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "DB_DatenbankAnlegen_Testen_Feld_Double", ex);
                    // Setting flow here has no effect on the result, because the following throw
                    // leaves the method before the return.
                    flow = false;
                    throw;
                }
                finally
                {
                    if (cmd != null)
                    {
                        cmd.Dispose();
                    }
                    if (conn != null)
                    {
                        conn.Close();
                        conn.Dispose();
                    }
                }
            }
            return flow;
        }






        /// <summary>
        /// Tabelle SonstigeVertraege pruefen und später eventuell anlegen
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        static private bool Datenbank_TabellenCheck_SonstigeVertraege(SQLDatenbank LSQLServer)
        {
            // flow starts as true. When the table already exists, or the format is
            // keineDatenbank_0, the method returns true without doing anything. It returns false
            // only if the creating method returns false.
            bool flow = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        // The existence check happens here and again inside
                        // Tabelle_SonstigeVertraege_SQL only if that method checks for itself. The
                        // Compact creator below does not check, so this outer check is the only
                        // guard on that path.
                        if (FIMANDatenbank.TabelleExist("SonstigeVertraege", LSQLServer) == false)
                        {
                            // Datenbank_openSql supplies an open command for the server database.
                            // Its lifetime is then in the hands of the creating method.
                            flow = Tabelle_SonstigeVertraege_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        if (FIMANDatenbank.TabelleExist("SonstigeVertraege", LSQLServer) == false)
                        {
                            // Tabelle_SonstigeVertraege_SqlCe runs CREATE without its own check.
                            // It depends on the TabelleExist test directly above.
                            flow = Tabelle_SonstigeVertraege_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }

                        break;
                    case DatenbankFormat.keineDatenbank_0:

                        break;
                }

            }
            catch (System.Exception ex)
            {
                // Exceptions from the existence check, from opening the database and from CREATE
                // all end up here. They are logged under this method's name and rethrown.
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_SonstigeVertraege", ex);
                throw;
            }
            return flow;
        }

        /// <summary>
        /// CreateTableSonstigeVertraege_Aufnehmen
        /// </summary>
        /// <returns></returns>
        static private bool Tabelle_SonstigeVertraege_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            // Creates SonstigeVertraege on SQL Server Compact with no existence check. It may only
            // be called when the table is known to be missing, as
            // Datenbank_TabellenCheck_SonstigeVertraege does.
            bool flow = false;

            try
            {

                cmd.CommandText = FIMANCreateDatenbank.SQL_Text_SonstigeVertraege(LSQLServer);
                cmd.ExecuteNonQuery();
                flow = true;
            }
            catch (System.Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_SonstigeVertraege_SqlCe", ex);
                throw;
            }
            finally
            {
                // The command is closed whether CREATE succeeds or throws, so each call needs a
                // freshly opened command.
                FIMANDatenbank.CloseDB(cmd);
            }
            return flow;
        }







        /// <summary>
        /// Tabelle AKTIEN_IMPORT_DATUM pruefen und später eventuell anlegen
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        static private bool Datenbank_TabellenCheck_AKTIEN_IMPORT_DATUM(SQLDatenbank LSQLServer)
        {
            // flow starts as true, so an existing table or the keineDatenbank_0 format counts as
            // success.
            bool flow = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        if (FIMANDatenbank.TabelleExist("AKTIEN_IMPORT_DATUM", LSQLServer) == false)
                        {
                            flow = Tabelle_AKTIEN_IMPORT_DATUM_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        if (FIMANDatenbank.TabelleExist("AKTIEN_IMPORT_DATUM", LSQLServer) == false)
                        {
                            // The creator checks for the table existence again itself. The double
                            // check costs one extra query, but it keeps the creator correct when
                            // it is called from somewhere else.
                            flow = Tabelle_AKTIEN_IMPORT_DATUM_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }

                        break;
                    case DatenbankFormat.keineDatenbank_0:

                        break;
                }

            }
            catch (System.Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_AKTIEN_IMPORT_DATUM", ex);
                throw;
            }
            return flow;
        }



        /// <summary>
        /// Tabelle AKTIEN_IMPORT_DATUM anlegen
        /// </summary>
        /// <returns></returns>
        static private bool Tabelle_AKTIEN_IMPORT_DATUM_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            // Returns false when the table already exists and true only after a successful CREATE.
            // Errors are rethrown rather than returned.
            bool flow = false;
            if (FIMANDatenbank.TabelleExist("AKTIEN_IMPORT_DATUM", LSQLServer) == false)
            {
                try
                {

                    cmd.CommandText = FIMANCreateDatenbank.SQL_Text_AKTIEN_IMPORT_DATUM(LSQLServer);
                    cmd.ExecuteNonQuery();
                    flow = true;
                }
                catch (System.Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIEN_IMPORT_DATUM_SqlCe", ex);
                    throw;
                }
                finally
                {
                    // Runs only when CREATE was attempted. If the table already exists, the
                    // command passed in is not closed here.
                    FIMANDatenbank.CloseDB(cmd);
                }
            }
            return flow;
        }

        /// <summary>
        /// return AKTIEN_IMPORT_DATUM
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        private static string SQL_Text_AKTIEN_IMPORT_DATUM(SQLDatenbank LSQLServer)
        {
            // Builds the CREATE TABLE text for AKTIEN_IMPORT_DATUM in the dialect of the
            // configured format. For a format outside the listed cases, only the "CREATE TABLE
            // [AKTIEN_IMPORT_DATUM] " prefix is returned.
            string flow = null;

            flow = "CREATE TABLE [AKTIEN_IMPORT_DATUM] ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                    // NR is an identity key starting at 1 with step 1. Inserts must leave NR out.
                    flow += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    flow += "ANBIETER VARCHAR(40) NOT NULL,";
                    flow += "INFO NTEXT NOT NULL,";
                    // DATUM is stored as FLOAT, not DATETIME. Code that writes and reads it has to
                    // use the same numeric form of the date.
                    flow += "DATUM FLOAT NOT NULL)";

                    break;
                case DatenbankFormat.SQLCompact_5:
                    flow += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    // SQL Server Compact supports only Unicode character types, so the Compact
                    // branch uses nVARCHAR where the server branch uses VARCHAR. The column
                    // lengths have to stay the same in both branches.
                    flow += "ANBIETER             nVARCHAR(40) NOT NULL,";
                    flow += "INFO                 NTEXT NOT NULL,";
                    flow += "DATUM                FLOAT NOT NULL)";

                    break;
            }
            return flow;
        }

        /// <summary>
        /// Tabelle AKTIEN_IMPORT_DATUM anlegen
        /// </summary>
        /// <returns></returns>
        static private bool Tabelle_AKTIEN_IMPORT_DATUM_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool flow = false;
            // Same contract as the Compact variant: false when the table already exists, true
            // after a successful CREATE, and an exception on error.
            if (FIMANDatenbank.TabelleExist("AKTIEN_IMPORT_DATUM", LSQLServer) == false)
            {
                try
                {
                    cmd.CommandText = FIMANCreateDatenbank.SQL_Text_AKTIEN_IMPORT_DATUM(LSQLServer);
                    cmd.ExecuteNonQuery();
                    flow = true;
                }
                catch (System.Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIEN_IMPORT_DATUM_SQL", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd);
                }
            }
            return flow;
        }












        /// <summary>
        /// Tabelle FiBuBANKLEITZAHLEN pruefen und später eventuell anlegen
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        static private bool Datenbank_TabellenCheck_FiBuBANKLEITZAHLEN(SQLDatenbank LSQLServer)
        {
            // flow starts as true, so an existing table or the keineDatenbank_0 format returns
            // true without any database change.
            bool flow = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        if (FIMANDatenbank.TabelleExist("FiBuBANKLEITZAHLEN", LSQLServer) == false)
                        {
                            flow = Tabelle_FiBuBANKLEITZAHLEN_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        if (FIMANDatenbank.TabelleExist("FiBuBANKLEITZAHLEN", LSQLServer) == false)
                        {
                            flow = Tabelle_FiBuBANKLEITZAHLEN_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }

                        break;
                    case DatenbankFormat.keineDatenbank_0:

                        break;
                }

            }
            catch (System.Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_FiBuBANKLEITZAHLEN", ex);
                throw;
            }
            return flow;
        }



        /// <summary>
        /// Tabelle FiBuBANKLEITZAHLEN anlegen
        /// </summary>
        /// <returns></returns>
        static private bool Tabelle_FiBuBANKLEITZAHLEN_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool flow = false;
            try
            {
                // The existence check sits inside the try block. That means the finally block
                // closes the command even when the table already exists and nothing is created. In
                // that case the method returns false.
                if (FIMANDatenbank.TabelleExist("FiBuBANKLEITZAHLEN", LSQLServer) == false)
                {
                    // The table text comes from SQL_Text_Bankleitzahlen, not from a method named
                    // after FiBuBANKLEITZAHLEN. The table name inside that text must match the
                    // name checked above, or the check will never see the table.
                    cmd.CommandText = FIMANCreateDatenbank.SQL_Text_Bankleitzahlen(LSQLServer);
                    cmd.ExecuteNonQuery();
                    flow = true;
                }
            }
            catch (System.Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FiBuBANKLEITZAHLEN_SqlCe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return flow;
        }



        /// <summary>
        /// CreateTableEigeneBanken_Aufnehmen
        /// </summary>
        /// <returns></returns>
        static private bool Tabelle_EigeneBanken_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            // Creates EigeneBanken on SQL Server Compact without checking whether it exists. It
            // relies on Datenbank_TabellenCheck_EigeneBanken having checked first.
            bool flow = false;

            try
            {

                cmd.CommandText = FIMANCreateDatenbank.SQL_Text_EigeneBanken(LSQLServer);
                cmd.ExecuteNonQuery();
                flow = true;
            }
            catch (System.Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_EigeneBanken_SqlCe", ex);
                throw;
            }
            finally
            {
                // The command is closed after both success and failure. The caller must not reuse
                // it afterwards.
                FIMANDatenbank.CloseDB(cmd);
            }
            return flow;
        }



        /// <summary>
        /// Tabelle EigeneBanken pruefen und später eventuell anlegen
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        static private bool Datenbank_TabellenCheck_EigeneBanken(SQLDatenbank LSQLServer)
        {
            // flow starts as true, so the method returns true when the table already exists or
            // when there is no database.
            bool flow = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        if (FIMANDatenbank.TabelleExist("EigeneBanken", LSQLServer) == false)
                        {
                            flow = Tabelle_EigeneBanken_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        if (FIMANDatenbank.TabelleExist("EigeneBanken", LSQLServer) == false)
                        {
                            flow = Tabelle_EigeneBanken_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }

                        break;
                    case DatenbankFormat.keineDatenbank_0:

                        break;
                }

            }
            catch (System.Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_EigeneBanken", ex);
                throw;
            }
            return flow;
        }
        /// <summary>
        /// Builds the CREATE text for EigeneBanken. Every column is NOT NULL with no default, so
        /// each INSERT has to supply all columns except the identity column NR.
        /// </summary>
        private static string SQL_Text_EigeneBanken(SQLDatenbank LSQLServer)
        {
            string flow = null;

            flow = "CREATE TABLE [EigeneBanken] ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                    flow += "(NR                      INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    flow += "Bezeichnung              VARCHAR(250) NOT NULL,";
                    flow += "Bank                     VARCHAR(250) NOT NULL,";
                    flow += "BLZ                      VARCHAR(250) NOT NULL,";
                    flow += "IBAN                     VARCHAR(250) NOT NULL,";
                    flow += "BIC                      VARCHAR(250) NOT NULL,";
                    flow += "Konto                    VARCHAR(250) NOT NULL,";
                    flow += "Index1                   INT NOT NULL,";
                    flow += "Nummer                   VARCHAR(250) NOT NULL,";
                    flow += "DTA                      INT NOT NULL,";
                    flow += "HBCI                     INT NOT NULL,";
                    flow += "HBCI_Bank                VARCHAR(250) NOT NULL,";
                    // PIN is declared INT. Any value stored in it must fit a 32-bit integer, and
                    // leading zeros are not kept.
                    flow += "PIN                      INT NOT NULL)";

                    break;

                case DatenbankFormat.SQLCompact_5:

                    // The Compact branch matches the server branch column for column. Only VARCHAR
                    // becomes nVARCHAR, because Compact has no non-Unicode character types.
                    flow += "(NR                      INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    flow += "Bezeichnung              nVARCHAR(250) NOT NULL,";
                    flow += "Bank                     nVARCHAR(250) NOT NULL,";
                    flow += "BLZ                      nVARCHAR(250) NOT NULL,";
                    flow += "IBAN                     nVARCHAR(250) NOT NULL,";
                    flow += "BIC                      nVARCHAR(250) NOT NULL,";
                    flow += "Konto                    nVARCHAR(250) NOT NULL,";
                    flow += "Index1                   INT NOT NULL,";
                    flow += "Nummer                   nVARCHAR(250) NOT NULL,";
                    flow += "DTA                      INT NOT NULL,";
                    flow += "HBCI                     INT NOT NULL,";
                    flow += "HBCI_Bank                nVARCHAR(250) NOT NULL,";
                    flow += "PIN                      INT NOT NULL)";
                    break;
            }
            return flow;
        }
        /// <summary>
        /// SQL Text EStSteuerErklaerung
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        static private string SQL_Text_EStSteuerErklaerung(SQLDatenbank LSQLServer)
        {
            // Builds the CREATE text for EStSteuerErklaerung. The column list in the two branches
            // must stay identical in names, order and types, apart from VARCHAR versus NVARCHAR.
            // Otherwise shared INSERT and SELECT code would differ between the server and Compact
            // databases.
            string flow = null;

            flow = "CREATE TABLE EStSteuerErklaerung ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:

                    // NR is an identity starting at 1 with step 1. All other columns are NOT NULL
                    // without defaults, so an INSERT has to provide every one of the 50 value
                    // columns.
                    flow += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    flow += "Bezeichnung                                                      VARCHAR(255) NOT NULL,";
                    flow += "Nachname                                                         VARCHAR(100) NOT NULL,";
                    flow += "Vorname                                                          VARCHAR(100) NOT NULL,";
                    flow += "Religion                                                         VARCHAR(100) NOT NULL,";
                    flow += "EinkuenfteLandForstWirtschaft_Stpf                               FLOAT NOT NULL,";
                    flow += "EinkuenfteLandForstWirtschaft_Gatte                              FLOAT NOT NULL,";
                    flow += "EinkuenfteGewerbebetrieb_Stpf                                    FLOAT NOT NULL,";
                    flow += "EinkuenfteGewerbebetrieb_Gatte                                   FLOAT NOT NULL,";
                    flow += "EinkuenfteSelbstaendigeArbeit_Stpf                               FLOAT NOT NULL,";
                    flow += "EinkuenfteSelbstaendigeArbeit_Gatte                              FLOAT NOT NULL,";
                    // The extra spaces inside these strings are only padding between column name
                    // and type and have no effect on SQL.
                    flow += "EinkuenfteNichtSelbstStaendigeArbeit_Stpf       FLOAT NOT NULL,";
                    flow += "EinkuenfteNichtSelbstStaendigeArbeit_Gatte      FLOAT NOT NULL,";
                    flow += "EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Stpf      FLOAT NOT NULL,";
                    flow += "EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Gatte     FLOAT NOT NULL,";
                    flow += "EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Stpf          FLOAT NOT NULL,";
                    flow += "EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Gatte         FLOAT NOT NULL,";
                    flow += "EinkuenfteKapitalVermoegen_Stpf                                  FLOAT NOT NULL,";
                    flow += "EinkuenfteKapitalVermoegen_Gatte                                 FLOAT NOT NULL,";
                    flow += "EinkuenfteKapitalVermoegenWerbungskosten_Stpf                    FLOAT NOT NULL,";
                    flow += "EinkuenfteKapitalVermoegenWerbungskosten_Gatte                   FLOAT NOT NULL,";
                    flow += "EinkuenfteKapitalVermoegenSparerfreibetrag_Stpf                  FLOAT NOT NULL,";
                    flow += "EinkuenfteKapitalVermoegenSparerfreibetrag_Gatte                 FLOAT NOT NULL,";
                    flow += "EinkuenfteVermietungVerpachtung_Stpf                             FLOAT NOT NULL,";
                    flow += "EinkuenfteVermietungVerpachtung_Gatte                            FLOAT NOT NULL,";
                    flow += "EinkuenfteSonstigeEinnahmen_Stpf                                 FLOAT NOT NULL,";
                    flow += "EinkuenfteSonstigeEinnahmen_Gatte                                FLOAT NOT NULL,";
                    flow += "EinkuenfteSonstigeEinnahmenWerbungskosten_Stpf                   FLOAT NOT NULL,";
                    flow += "EinkuenfteSonstigeEinnahmenWerbungskosten_Gatte                  FLOAT NOT NULL,";
                    flow += "EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Stpf              FLOAT NOT NULL,";
                    flow += "EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Gatte             FLOAT NOT NULL,";
                    flow += "EinkuenfteVerlustausgleich_Stpf                                  FLOAT NOT NULL,";
                    flow += "EinkuenfteVerlustausgleich_Gatte                                 FLOAT NOT NULL,";
                    flow += "EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Stpf          FLOAT NOT NULL,";
                    flow += "EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Gatte         FLOAT NOT NULL,";
                    flow += "Verlustabzug                                                     FLOAT NOT NULL,";
                    flow += "Sonderausgaben                                                   FLOAT NOT NULL,";
                    flow += "Vorsorgeaufwendungen                                             FLOAT NOT NULL,";
                    flow += "AndereSonderausgaben                                             FLOAT NOT NULL,";
                    flow += "AussergewoehnlicheBelastungen                                    FLOAT NOT NULL,";
                    flow += "ForderungWohneigentum                                            FLOAT NOT NULL,";
                    flow += "Kinderfreibetrag                                                 FLOAT NOT NULL,";
                    flow += "BetreuungsfreibetragKinder                                       FLOAT NOT NULL,";
                    flow += "Haushaltsfreibetrag                                              FLOAT NOT NULL,";
                    // SteuerJahr and SteuerGrundSpittingtabelle are INT. All amounts in this table
                    // are FLOAT.
                    flow += "SteuerJahr                                                       INT NOT NULL,";
                    flow += "SteuerGrundSpittingtabelle                                       INT NOT NULL,";
                    flow += "Mitgliedsbeitraege                                               FLOAT NOT NULL,";
                    flow += "Baukindergeld                                                    FLOAT NOT NULL,";
                    flow += "Kindergeld                                                       FLOAT NOT NULL,";
                    // BerechnungsDatum is a real DATETIME. AKTIEN_IMPORT_DATUM and AKTIENIMPORTkgv
                    // store DATUM as FLOAT instead.
                    flow += "BerechnungsDatum                                                 DATETIME NOT NULL,";
                    flow += "GezahlteSteuer                                                   FLOAT NOT NULL)";
                    break;
                case DatenbankFormat.SQLCompact_5:

                    // "IDENTITY(1, 1)" with a space is accepted just like "IDENTITY(1,1)". Both
                    // still mean start at 1, step 1.
                    flow += "(NR INT IDENTITY(1, 1) PRIMARY KEY  NOT NULL,";
                    flow += "Bezeichnung                                                      NVARCHAR(255) NOT NULL,";
                    flow += "Nachname                                                         NVARCHAR(100) NOT NULL,";
                    flow += "Vorname                                                          NVARCHAR(100) NOT NULL,";
                    flow += "Religion                                                         NVARCHAR(100) NOT NULL,";
                    flow += "EinkuenfteLandForstWirtschaft_Stpf                               FLOAT NOT NULL,";
                    flow += "EinkuenfteLandForstWirtschaft_Gatte                              FLOAT NOT NULL,";
                    flow += "EinkuenfteGewerbebetrieb_Stpf                                    FLOAT NOT NULL,";
                    flow += "EinkuenfteGewerbebetrieb_Gatte                                   FLOAT NOT NULL,";
                    flow += "EinkuenfteSelbstaendigeArbeit_Stpf                               FLOAT NOT NULL,";
                    flow += "EinkuenfteSelbstaendigeArbeit_Gatte                              FLOAT NOT NULL,";
                    flow += "EinkuenfteNichtSelbstStaendigeArbeit_Stpf                        FLOAT NOT NULL,";
                    flow += "EinkuenfteNichtSelbstStaendigeArbeit_Gatte                       FLOAT NOT NULL,";
                    flow += "EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Stpf      FLOAT NOT NULL,";
                    flow += "EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Gatte     FLOAT NOT NULL,";
                    flow += "EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Stpf          FLOAT NOT NULL,";
                    flow += "EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Gatte         FLOAT NOT NULL,";
                    flow += "EinkuenfteKapitalVermoegen_Stpf                                  FLOAT NOT NULL,";
                    flow += "EinkuenfteKapitalVermoegen_Gatte                                 FLOAT NOT NULL,";
                    flow += "EinkuenfteKapitalVermoegenWerbungskosten_Stpf                    FLOAT NOT NULL,";
                    flow += "EinkuenfteKapitalVermoegenWerbungskosten_Gatte                   FLOAT NOT NULL,";
                    flow += "EinkuenfteKapitalVermoegenSparerfreibetrag_Stpf                  FLOAT NOT NULL,";
                    flow += "EinkuenfteKapitalVermoegenSparerfreibetrag_Gatte                 FLOAT NOT NULL,";
                    flow += "EinkuenfteVermietungVerpachtung_Stpf                             FLOAT NOT NULL,";
                    flow += "EinkuenfteVermietungVerpachtung_Gatte                            FLOAT NOT NULL,";
                    flow += "EinkuenfteSonstigeEinnahmen_Stpf                                 FLOAT NOT NULL,";
                    flow += "EinkuenfteSonstigeEinnahmen_Gatte                                FLOAT NOT NULL,";
                    flow += "EinkuenfteSonstigeEinnahmenWerbungskosten_Stpf                   FLOAT NOT NULL,";
                    flow += "EinkuenfteSonstigeEinnahmenWerbungskosten_Gatte                  FLOAT NOT NULL,";
                    flow += "EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Stpf              FLOAT NOT NULL,";
                    flow += "EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Gatte             FLOAT NOT NULL,";
                    flow += "EinkuenfteVerlustausgleich_Stpf                                  FLOAT NOT NULL,";
                    flow += "EinkuenfteVerlustausgleich_Gatte                                 FLOAT NOT NULL,";
                    flow += "EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Stpf          FLOAT NOT NULL,";
                    flow += "EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Gatte         FLOAT NOT NULL,";
                    flow += "Verlustabzug                                                     FLOAT NOT NULL,";
                    flow += "Sonderausgaben                                                   FLOAT NOT NULL,";
                    flow += "Vorsorgeaufwendungen                                             FLOAT NOT NULL,";
                    flow += "AndereSonderausgaben                                             FLOAT NOT NULL,";
                    flow += "AussergewoehnlicheBelastungen                                    FLOAT NOT NULL,";
                    flow += "ForderungWohneigentum                                            FLOAT NOT NULL,";
                    flow += "Kinderfreibetrag                                                 FLOAT NOT NULL,";
                    flow += "BetreuungsfreibetragKinder                                       FLOAT NOT NULL,";
                    flow += "Haushaltsfreibetrag                                              FLOAT NOT NULL,";
                    flow += "SteuerJahr                                                       INT NOT NULL,";
                    flow += "SteuerGrundSpittingtabelle                                       INT NOT NULL,";
                    flow += "Mitgliedsbeitraege                                               FLOAT NOT NULL,";
                    flow += "Baukindergeld                                                    FLOAT NOT NULL,";
                    flow += "Kindergeld                                                       FLOAT NOT NULL,";
                    flow += "BerechnungsDatum                                                 DATETIME NOT NULL,";
                    flow += "GezahlteSteuer                                                   FLOAT NOT NULL)";
                    break;
            }
            return flow;
        }

        /// <summary>
        /// SQL Text AktienKategorien
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        private static string SQL_Text_AKTIENKATEGORIEN(SQLDatenbank LSQLServer)
        {
            // Builds the CREATE text for AKTIEN_KATEGORIEN. SQL keywords are not case-sensitive,
            // so "Not NULL" works the same as "NOT NULL".
            string flow = null;

            flow = "CREATE TABLE AKTIEN_KATEGORIEN ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:

                    flow += "(NR INT IDENTITY(1,1) PRIMARY KEY  Not NULL,";
                    // NRWeb is a separate NOT NULL INT next to the identity column NR, so every
                    // insert must set it explicitly.
                    flow += "NRWeb        INT Not NULL,";
                    flow += "NAME VARCHAR(100) Not NULL)";
                    break;
                case DatenbankFormat.SQLCompact_5:

                    flow += "(NR INT IDENTITY(1,1) PRIMARY KEY  Not NULL,";
                    flow += "NRWeb        INT Not NULL,";
                    // This is the only text column. In Compact it is nVARCHAR(100), matching the
                    // length of the server VARCHAR(100).
                    flow += "NAME         nVARCHAR(100) Not NULL)";
                    break;
            }
            return flow;
        }

        /// <summary>
        /// SQL Text TabelleAKTIENIMPORTkgv
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        private static string SQL_Text_AKTIENIMPORTkgv(SQLDatenbank LSQLServer)
        {
            // Builds the CREATE text for AKTIENIMPORTkgv. Later numeric columns are added through
            // DB_DatenbankAnlegen_Testen_Feld_Double as nullable FLOAT, unlike the NOT NULL
            // columns created here.
            string flow = null;

            flow = "CREATE TABLE AKTIENIMPORTkgv ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                    flow += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    flow += "AKTIENFIRMA          VARCHAR(40) NOT NULL,";
                    flow += "KGV                  FLOAT NOT NULL,";
                    flow += "KCV                  FLOAT NOT NULL,";
                    flow += "RENDITE              FLOAT NOT NULL,";
                    flow += "GEWINN_WACHSTUM      FLOAT NOT NULL,";
                    flow += "UMSATZ               FLOAT NOT NULL,";
                    flow += "MARKTKAPITAL         FLOAT NOT NULL,";
                    // DATUM is FLOAT here as well, so it is compared and written the same way as
                    // DATUM in AKTIEN_IMPORT_DATUM.
                    flow += "DATUM                FLOAT NOT NULL,";
                    flow += "ZEITRAUM             VARCHAR(40) NOT NULL,";
                    flow += "DIVIDENDE            FLOAT NOT NULL,";
                    flow += "UMSATZWACHSTUM       FLOAT NOT NULL,";
                    // INFOS and PROVIDER hold up to 255 characters, while AKTIENFIRMA, ZEITRAUM,
                    // RESERVE3 and RESERVE4 hold only 40. Longer values are rejected on insert.
                    flow += "INFOS                VARCHAR(255) NOT NULL,";
                    flow += "WKN                  VARCHAR(250) NOT NULL,";
                    flow += "ISIN                 VARCHAR(250) NOT NULL,";
                    flow += "KUERZEL              VARCHAR(250) NOT NULL,";
                    flow += "PROVIDER             VARCHAR(255) NOT NULL,";
                    // The RESERVE columns are NOT NULL like all the others, so inserts must fill
                    // them even when they carry no data. For example, 0 for RESERVE1 and RESERVE2,
                    // and an empty string for RESERVE3 and RESERVE4.
                    flow += "RESERVE1             FLOAT NOT NULL,";
                    flow += "RESERVE2             FLOAT NOT NULL,";
                    flow += "RESERVE3             VARCHAR(40) NOT NULL,";
                    flow += "RESERVE4             VARCHAR(40) NOT NULL)";

                    break;

                case DatenbankFormat.SQLCompact_5:

                    // The Compact branch keeps the same columns, order and lengths as the server
                    // branch, with nVARCHAR in place of VARCHAR.
                    flow += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    flow += "AKTIENFIRMA          nVARCHAR(40) NOT NULL,";
                    flow += "KGV                  FLOAT NOT NULL,";
                    flow += "KCV                  FLOAT NOT NULL,";
                    flow += "RENDITE              FLOAT NOT NULL,";
                    flow += "GEWINN_WACHSTUM      FLOAT NOT NULL,";
                    flow += "UMSATZ               FLOAT NOT NULL,";
                    flow += "MARKTKAPITAL         FLOAT NOT NULL,";
                    flow += "DATUM                FLOAT NOT NULL,";
                    flow += "ZEITRAUM             nVARCHAR(40) NOT NULL,";
                    flow += "DIVIDENDE            FLOAT NOT NULL,";
                    flow += "UMSATZWACHSTUM       FLOAT NOT NULL,";
                    flow += "INFOS                nVARCHAR(255) NOT NULL,";
                    flow += "WKN                  nVARCHAR(250) NOT NULL,";
                    flow += "ISIN                 nVARCHAR(250) NOT NULL,";
                    flow += "KUERZEL              nVARCHAR(250) NOT NULL,";
                    flow += "PROVIDER             nVARCHAR(255) NOT NULL,";
                    flow += "RESERVE1             FLOAT NOT NULL,";
                    flow += "RESERVE2             FLOAT NOT NULL,";
                    flow += "RESERVE3             nVARCHAR(40) NOT NULL,";
                    flow += "RESERVE4             nVARCHAR(40) NOT NULL)";
                    break;
            }
            return flow;
        }
    }
}
