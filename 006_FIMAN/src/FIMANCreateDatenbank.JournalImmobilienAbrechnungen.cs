using ExcelDataReader;
using System;
using System.Data.SqlClient;
using System.Data.SqlServerCe;
using static FIMANHelper.FIMANHelperGDI;

namespace FIMAN
{
	public partial class FIMANCreateDatenbank
	{
        /// <summary>
        /// Builds the CREATE TABLE statement for a journal-shaped table under the name the caller
        /// passes in. Both branches must list the same columns in the same order and differ only in
        /// the text types: VARCHAR for the Access formats, NVARCHAR for the compact database.
        /// </summary>
        private static string SQL_Text_Journal(SQLDatenbank LSQLServer, string LStr_Tabellenname)
        {
            string Result = null;
            Result = "CREATE TABLE " + LStr_Tabellenname;
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.AccessOLEDB_2000:
                case DatenbankFormat.AccessOLEDB_2007:
                    {
                        // Every column except the identity and the timestamp is NOT NULL, so
                        // inserts must supply a value for each, using an empty string or zero
                        // where there is nothing to store.
                        Result += "(jo_ID INT IDENTITY(1,1) PRIMARY KEY  Not NULL,";
                        // The booking year is held as text of at most four characters, for example
                        // "2023", not as a number.
                        Result += "joBUCHUNGSJAHR                   VARCHAR(4) Not NULL,";
                        Result += "joBeleg                          VARCHAR(9) Not NULL,";
                        Result += "joDatum                          DATETIME Not NULL,";
                        Result += "joKontrolle                      BIT Not NULL,";
                        Result += "joSOLLNR                         INT Not NULL,";
                        Result += "joHABENNR                        INT Not NULL,";
                        Result += "joSplitting                      BIT Not NULL,";
                        Result += "joBuchart                        INT Not NULL,";
                        Result += "joText1                          VARCHAR(40) Not NULL,";
                        Result += "joText2                          VARCHAR(40) Not NULL,";
                        Result += "joText3                          VARCHAR(40) Not NULL,";
                        Result += "joText4                          VARCHAR(40) Not NULL,";
                        Result += "joText5                          VARCHAR(40) Not NULL,";
                        Result += "joText6                          VARCHAR(40) Not NULL,";
                        Result += "joSollKontoEinzelbuchung         VARCHAR(15) Not NULL,";
                        Result += "joHabenKontoEinzelbuchung        VARCHAR(15) Not NULL,";
                        // Amounts are FLOAT, so they are binary floating point. Sums may show
                        // rounding residues, for example 0.1 + 0.2 gives 0.30000000000000004.
                        Result += "joBetragEinzelbuchung            FLOAT Not NULL,";
                        Result += "joIndex1                         INT Not NULL,";
                        Result += "joIndex2                         INT Not NULL,";
                        Result += "joIndex3                         FLOAT Not NULL,";
                        Result += "joIndex4                         FLOAT Not NULL,";
                        // The four debit and four credit slots each pair up by number with the
                        // matching amount column further down. Slot 1 of the debit accounts goes
                        // with joBetragSoll1Doppelbuchung.
                        Result += "joSollKonto1Doppelbuchung        VARCHAR(15) Not NULL,";
                        Result += "joSollKonto2Doppelbuchung        VARCHAR(15) Not NULL,";
                        Result += "joSollKonto3Doppelbuchung        VARCHAR(15) Not NULL,";
                        Result += "joSollKonto4Doppelbuchung        VARCHAR(15) Not NULL,";
                        Result += "joHabenKonto1Doppelbuchung       VARCHAR(15) Not NULL,";
                        Result += "joHabenKonto2Doppelbuchung       VARCHAR(15) Not NULL,";
                        Result += "joHabenKonto3Doppelbuchung       VARCHAR(15) Not NULL,";
                        Result += "joHabenKonto4Doppelbuchung       VARCHAR(15) Not NULL,";
                        Result += "joBetragSoll1Doppelbuchung       FLOAT Not NULL,";
                        Result += "joBetragSoll2Doppelbuchung       FLOAT Not NULL,";
                        Result += "joBetragSoll3Doppelbuchung       FLOAT Not NULL,";
                        Result += "joBetragSoll4Doppelbuchung       FLOAT Not NULL,";
                        Result += "joBetragHaben1Doppelbuchung      FLOAT Not NULL,";
                        Result += "joBetragHaben2Doppelbuchung      FLOAT Not NULL,";
                        Result += "joBetragHaben3Doppelbuchung      FLOAT Not NULL,";
                        Result += "joBetragHaben4Doppelbuchung      FLOAT Not NULL,";
                        // TIMESTAMP is a row version that the database sets itself on every insert
                        // and update. It takes no NOT NULL and must not be written by inserts.
                        // This last column also closes the parenthesis of the column list.
                        Result += "joTimestamp                      TIMESTAMP)";
                        break;
                    }

                case DatenbankFormat.SQLCompact_5:
                    {
                        // Mirrors the Access branch column for column. A column added to one
                        // branch must be added to the other, or the two database formats get
                        // different schemas.
                        Result += "(jo_ID                           INT IDENTITY(1,1) PRIMARY KEY Not NULL,";
                        Result += "joBUCHUNGSJAHR                   NVARCHAR(4) Not NULL,";
                        Result += "joBeleg                          NVARCHAR(9) Not NULL,";
                        Result += "joDatum                          DATETIME Not NULL,";
                        Result += "joKontrolle                      BIT Not NULL,";
                        Result += "joSOLLNR                         INT Not NULL,";
                        Result += "joHABENNR                        INT Not NULL,";
                        Result += "joSplitting                      BIT Not NULL,";
                        Result += "joBuchart                        INT Not NULL,";
                        Result += "joText1                          NVARCHAR(40) Not NULL,";
                        Result += "joText2                          NVARCHAR(40) Not NULL,";
                        Result += "joText3                          NVARCHAR(40) Not NULL,";
                        Result += "joText4                          NVARCHAR(40) Not NULL,";
                        Result += "joText5                          NVARCHAR(40) Not NULL,";
                        Result += "joText6                          NVARCHAR(40) Not NULL,";
                        Result += "joSollKontoEinzelbuchung         NVARCHAR(15) Not NULL,";
                        Result += "joHabenKontoEinzelbuchung        NVARCHAR(15) Not NULL,";
                        Result += "joBetragEinzelbuchung            FLOAT Not NULL,";
                        Result += "joIndex1                         INT Not NULL,";
                        Result += "joIndex2                         INT Not NULL,";
                        Result += "joIndex3                         FLOAT Not NULL,";
                        Result += "joIndex4                         FLOAT Not NULL,";
                        Result += "joSollKonto1Doppelbuchung        NVARCHAR(15) Not NULL,";
                        Result += "joSollKonto2Doppelbuchung        NVARCHAR(15) Not NULL,";
                        Result += "joSollKonto3Doppelbuchung        NVARCHAR(15) Not NULL,";
                        Result += "joSollKonto4Doppelbuchung        NVARCHAR(15) Not NULL,";
                        Result += "joHabenKonto1Doppelbuchung       NVARCHAR(15) Not NULL,";
                        Result += "joHabenKonto2Doppelbuchung       NVARCHAR(15) Not NULL,";
                        Result += "joHabenKonto3Doppelbuchung       NVARCHAR(15) Not NULL,";
                        Result += "joHabenKonto4Doppelbuchung       NVARCHAR(15) Not NULL,";
                        Result += "joBetragSoll1Doppelbuchung       FLOAT Not NULL,";
                        Result += "joBetragSoll2Doppelbuchung       FLOAT Not NULL,";
                        Result += "joBetragSoll3Doppelbuchung       FLOAT Not NULL,";
                        Result += "joBetragSoll4Doppelbuchung       FLOAT Not NULL,";
                        Result += "joBetragHaben1Doppelbuchung      FLOAT Not NULL,";
                        Result += "joBetragHaben2Doppelbuchung      FLOAT Not NULL,";
                        Result += "joBetragHaben3Doppelbuchung      FLOAT Not NULL,";
                        Result += "joBetragHaben4Doppelbuchung      FLOAT Not NULL,";
                        Result += "joTimestamp                      TIMESTAMP)";
                        break;
                    }
            }
            return Result;
        }

        /// <summary>
        /// Creates FiBuJOURNAL on the compact database only when it is missing. Returns true only
        /// if the table was created here, and false if it already existed. Failures are logged and
        /// rethrown.
        /// </summary>
        private static bool Tabelle_FiBuJOURNAL_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Result = false;
            try
            {
                // The existence check goes through LSQLServer, not through cmd, so it does not
                // depend on the state of the command.
                if (!FIMANDatenbank.TabelleExist("FiBuJOURNAL", LSQLServer))
                {
                    cmd.CommandText = SQL_Text_JOURNAL(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Result = true;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FiBuJOURNAL_SqlCe", ex);
                throw;
            }
            finally
            {
                // Runs on every path, including when nothing was created or an exception escapes.
                // The passed command is therefore closed on return, and the caller needs a fresh
                // one for further work.
                FIMANDatenbank.CloseDB(cmd);
            }
            return Result;
        }

        /// <summary>
        /// Same pattern as the journal table for FiBuJournalTemporary: true only on creation, false
        /// if the table is present, and failures logged and rethrown.
        /// </summary>
        private static bool Tabelle_FiBuJournalTemporary_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Result = false;
            try
            {
                if (!FIMANDatenbank.TabelleExist("FiBuJournalTemporary", LSQLServer))
                {
                    cmd.CommandText = SQL_Text_JournalTemporary(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Result = true;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FiBuJournalTemporary_SqlCe", ex);
                throw;
            }
            finally
            {
                // Closes the command on every path, so it cannot be reused afterwards.
                FIMANDatenbank.CloseDB(cmd);
            }
            return Result;
        }

        /// <summary>
        /// SqlClient counterpart of the compact journal creation. It checks the name "FiBuJournal",
        /// and it builds its statement from the same SQL_Text_JOURNAL text.
        /// </summary>
        private static bool Tabelle_FiBuJOURNAL_SQL(System.Data.SqlClient.SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Result = false;
            try
            {
                if (!FIMANDatenbank.TabelleExist("FiBuJournal", LSQLServer))
                {
                    cmd.CommandText = SQL_Text_JOURNAL(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Result = true;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FiBuJOURNAL_SQL", ex);
                throw;
            }
            finally
            {
                // Closes the command whether or not the table was created.
                FIMANDatenbank.CloseDB(cmd);
            }
            return Result;
        }

        /// <summary>
        /// SqlClient counterpart for FiBuJournalTemporary, with the same return rule: true only
        /// when the table was created here.
        /// </summary>
        private static bool Tabelle_FiBuJournalTemporary_SQL(System.Data.SqlClient.SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Result = false;
            try
            {
                if (!FIMANDatenbank.TabelleExist("FiBuJournalTemporary", LSQLServer))
                {
                    cmd.CommandText = SQL_Text_JournalTemporary(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Result = true;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FiBuJournalTemporary_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return Result;
        }
        /// <summary>
        /// Result starts as true, so an existing table, or a format that matches no case, reports
        /// success without touching the database.
        /// </summary>
        private static bool Datenbank_TabellenCheck_FtpVerzeichnisse(SQLDatenbank LSQLServer)
        {
            bool Result = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.AccessOLEDB_2000:
                    case DatenbankFormat.AccessOLEDB_2007:
                        {
                            // A connection is opened only when the table is missing. The opened
                            // command is handed to the creator method, which closes it.
                            if (!FIMANDatenbank.TabelleExist("FTPVerzeichnisse", LSQLServer))
                            {
                                // Both Access formats go through the SqlClient path.
                                Result = Tabelle_FtpVerzeichnisse_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                            }
                            break;
                        }

                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("FTPVerzeichnisse", LSQLServer))
                            {
                                // The compact format opens its own SqlCe connection for the
                                // creation.
                                Result = Tabelle_FtpVerzeichnisse_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            }

                            break;
                        }

                }
            }
            catch (Exception ex)
            {
                // Logs, then rethrows, so the caller still sees the failure.
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_FTPVerzeichnisse", ex);
                throw;
            }

            return Result;
        }
        /// <summary>
        /// Same check-then-create pattern for the loan development table. It returns true when
        /// nothing had to be done.
        /// </summary>
        private static bool Datenbank_TabellenCheck_Darlehensentwicklung(SQLDatenbank LSQLServer)
        {
            bool Result = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.AccessOLEDB_2000:
                    case DatenbankFormat.AccessOLEDB_2007:
                        {
                            if (!FIMANDatenbank.TabelleExist("Darlehensentwicklung", LSQLServer))
                            {
                                Result = Tabelle_Darlehensentwicklung_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                            }
                            break;
                        }

                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("Darlehensentwicklung", LSQLServer))
                            {
                                Result = Tabelle_Darlehensentwicklung_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            }

                            break;
                        }

                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_Darlehensentwicklung", ex);
                throw;
            }

            return Result;
        }
        /// <summary>
        /// Same check-then-create pattern for the Wiki table.
        /// </summary>
        private static bool Datenbank_TabellenCheck_Wiki(SQLDatenbank LSQLServer)
        {
            bool Result = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.AccessOLEDB_2000:
                    case DatenbankFormat.AccessOLEDB_2007:
                        {
                            if (!FIMANDatenbank.TabelleExist("Wiki", LSQLServer))
                            {
                                Result = Tabelle_Wiki_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                            }
                            break;
                        }

                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("Wiki", LSQLServer))
                            {
                                Result = Tabelle_Wiki_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            }

                            break;
                        }

                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_Wiki", ex);
                throw;
            }

            return Result;
        }

        /// <summary>
        /// Same check-then-create pattern for the FTPServer table.
        /// </summary>
        private static bool Datenbank_TabellenCheck_FtpServer(SQLDatenbank LSQLServer)
        {
            bool Result = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.AccessOLEDB_2000:
                    case DatenbankFormat.AccessOLEDB_2007:
                        {
                            if (!FIMANDatenbank.TabelleExist("FTPServer", LSQLServer))
                            {
                                Result = Tabelle_FtpServer_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                            }
                            break;
                        }

                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("FTPServer", LSQLServer))
                            {
                                Result = Tabelle_FtpServer_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            }

                            break;
                        }

                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_FTPServer", ex);
                throw;
            }

            return Result;
        }
        /// <summary>
        /// Same check-then-create pattern for DOKUMENTE.
        /// </summary>
        private static bool Datenbank_TabellenCheck_DOKUMENTE(SQLDatenbank LSQLServer)
        {
            bool Result = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.AccessOLEDB_2000:
                    case DatenbankFormat.AccessOLEDB_2007:
                        {
                            if (!FIMANDatenbank.TabelleExist("DOKUMENTE", LSQLServer))
                            {
                                Result = Tabelle_DOKUMENTE_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                            }
                            break;
                        }

                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("DOKUMENTE", LSQLServer))
                            {
                                Result = Tabelle_DOKUMENTE_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            }

                            break;
                        }

                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_DRAVENO", ex);
                throw;
            }

            return Result;
        }
        /// <summary>
        /// Same check-then-create pattern for DRAVENO.
        /// </summary>
        private static bool Datenbank_TabellenCheck_DRAVENO(SQLDatenbank LSQLServer)
        {
            bool Result = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.AccessOLEDB_2000:
                    case DatenbankFormat.AccessOLEDB_2007:
                        {
                            if (!FIMANDatenbank.TabelleExist("DRAVENO", LSQLServer))
                            {
                                Result = Tabelle_DRAVENO_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                            }
                            break;
                        }

                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("DRAVENO", LSQLServer))
                            {
                                Result = Tabelle_DRAVENO_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            }

                            break;
                        }

                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_DRAVENO", ex);
                throw;
            }

            return Result;
        }

        /// <summary>
        /// The client passed in LMandant is forwarded only on the SqlClient path, where it feeds
        /// the command timeout. The compact path is called without it.
        /// </summary>
        private static bool Datenbank_TabellenCheck_Immobilien_Abrechnungen(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Result = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.AccessOLEDB_2000:
                    case DatenbankFormat.AccessOLEDB_2007:
                        {
                            if (!FIMANDatenbank.TabelleExist("Abrechnungen", LSQLServer))
                            {
                                Result = Tabelle_Immobilien_Abrechnungen_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer, LMandant);
                            }
                            break;
                        }

                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("Abrechnungen", LSQLServer))
                            {
                                Result = Tabelle_Immobilien_Abrechnungen_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            }

                            break;
                        }

                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_IMMOBILIEN", ex);
                throw;
            }

            return Result;
        }
        /// <summary>
        /// Same as the billing check for the IMMOBILIEN table: the client's timeout setting is used
        /// only on the SqlClient path.
        /// </summary>
        private static bool Datenbank_TabellenCheck_IMMOBILIEN(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Result = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.AccessOLEDB_2000:
                    case DatenbankFormat.AccessOLEDB_2007:
                        {
                            if (!FIMANDatenbank.TabelleExist("IMMOBILIEN", LSQLServer))
                            {
                                Result = Tabelle_IMMOBILIEN_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer, LMandant);
                            }
                            break;
                        }

                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("IMMOBILIEN", LSQLServer))
                            {
                                Result = Tabelle_IMMOBILIEN_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            }

                            break;
                        }

                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_IMMOBILIEN", ex);
                throw;
            }

            return Result;
        }


        /// <summary>
        /// Executes the CREATE statement unconditionally. The caller must make sure the table does
        /// not exist yet, otherwise the statement fails and the exception is logged and rethrown.
        /// This method does not close the command.
        /// </summary>
        private static bool Tabelle_KontenvergleichZuweisung_SQL(SqlCommand MySQLDbCommand, SQLDatenbank LSQLServer)
        {
            try
            {
                MySQLDbCommand.CommandText = SQL_Text_KontenvergleichZuweisung(LSQLServer);
                MySQLDbCommand.ExecuteNonQuery();
                return true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_KontenvergleichZuweisung_SQL", ex);
                throw;
            }
        }


        /// <summary>
        /// Unconditional create, like the method above. The caller checks existence and owns
        /// closing the command.
        /// </summary>
        private static bool Tabelle_VorbuchenKI_SQL(SqlCommand MySQLDbCommand, SQLDatenbank LSQLServer)
        {
            try
            {
                MySQLDbCommand.CommandText = SQL_Text_VorbuchenKI(LSQLServer);
                MySQLDbCommand.ExecuteNonQuery();
                return true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_VorbuchenKI_SQL", ex);
                throw;
            }
        }

        /// <summary>
        /// Unconditional create. The caller checks existence and owns closing the command.
        /// </summary>
        private static bool Tabelle_AktienKI_SQL(SqlCommand MySQLDbCommand, SQLDatenbank LSQLServer)
        {
            try
            {
                MySQLDbCommand.CommandText = SQL_Text_AktienKI(LSQLServer);
                MySQLDbCommand.ExecuteNonQuery();
                return true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AktienKI_SQL", ex);
                throw;
            }
        }

        /// <summary>
        /// Unconditional create. The caller checks existence and owns closing the command.
        /// </summary>
        private static bool Tabelle_KIAktivitaeten_SQL(SqlCommand MySQLDbCommand, SQLDatenbank LSQLServer)
        {
            try
            {
                MySQLDbCommand.CommandText = SQL_Text_KIAktivitaeten(LSQLServer);
                MySQLDbCommand.ExecuteNonQuery();
                return true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_KIAktivitaeten_SQL", ex);
                throw;
            }
        }

        /// <summary>
        /// Unconditional create. The caller checks existence and owns closing the command.
        /// </summary>
        private static bool Tabelle_Kontenvergleich_SQL(SqlCommand MySQLDbCommand, SQLDatenbank LSQLServer)
        {
            try
            {
                MySQLDbCommand.CommandText = SQL_Text_Kontenvergleich(LSQLServer);
                MySQLDbCommand.ExecuteNonQuery();
                return true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Kontenvergleich_SQL", ex);
                throw;
            }
        }

        /// <summary>
        /// Unconditional create. The caller checks existence and owns closing the command.
        /// </summary>
        private static bool Tabelle_Rentensimulation_SQL(SqlCommand MySQLDbCommand, SQLDatenbank LSQLServer)
        {
            try
            {
                MySQLDbCommand.CommandText = SQL_Text_Rentensimulation(LSQLServer);
                MySQLDbCommand.ExecuteNonQuery();
                return true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Rentensimulation_SQL", ex);
                throw;
            }
        }

        /// <summary>
        /// Unconditional create. The caller checks existence and owns closing the command.
        /// </summary>
        private static bool Tabelle_RenteVertrag_SQL(SqlCommand MySQLDbCommand, SQLDatenbank LSQLServer)
        {
            try
            {
                MySQLDbCommand.CommandText = SQL_Text_RenteVertrag(LSQLServer);
                MySQLDbCommand.ExecuteNonQuery();
                return true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_RenteVertrag_SQL", ex);
                throw;
            }
        }
        /// <summary>
        /// Creates the property billing table without checking first, so it relies on the caller's
        /// existence check. The command is closed in finally on every path.
        /// </summary>
        private static bool Tabelle_Immobilien_Abrechnungen_SQL(SqlCommand cmd, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Result = false;
            try
            {
                cmd.CommandText = SQL_Text_Immobilien_Abrechnungen(LSQLServer);
                // The timeout is applied before ExecuteNonQuery so that it takes effect for this
                // statement.
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.ExecuteNonQuery();
                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Abrechnungen_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return Result;
        }

        /// <summary>
        /// Creates the IMMOBILIEN table the same way: no existence check of its own, the client's
        /// timeout set before execution, and the command closed in finally.
        /// </summary>
        private static bool Tabelle_IMMOBILIEN_SQL(SqlCommand cmd, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Result = false;
            try
            {
                cmd.CommandText = SQL_Text_Immobilien_IMMOBILIEN(LSQLServer);
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.ExecuteNonQuery();
                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_IMMOBILIEN_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return Result;
        }

        /// <summary>
        /// The table name is fixed here, unlike the journal text, which takes the name from the
        /// caller.
        /// </summary>
        private static string SQL_Text_Immobilien_Abrechnungen(SQLDatenbank LSQLServer)
        {
            string Result = null;

            Result = "CREATE TABLE [Abrechnungen] ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.AccessOLEDB_2000:
                case DatenbankFormat.AccessOLEDB_2007:
                    {
                        Result += "(NR INT IDENTITY(1,1)        PRIMARY KEY NOT NULL,";
                        // NR_IMMOBILIE holds the number of the property a bill belongs to. No
                        // foreign key is declared, so the database does not enforce that the
                        // property exists.
                        Result += "NR_IMMOBILIE                 INT NOT NULL,";
                        Result += "LIEFERANT                    VARCHAR(250) NOT NULL,";
                        // The billing period runs from DatumVON to DatumBIS. Nothing in the schema
                        // requires DatumVON to be no later than DatumBIS.
                        Result += "DatumVON                     DATETIME NOT NULL,";
                        Result += "DatumBIS                     DATETIME NOT NULL,";
                        Result += "Art                          INT NOT NULL,";
                        // Both cost values are stored separately, so the schema does not enforce
                        // that the total equals the usage times the unit cost. For example, 1200
                        // kWh at 0.30 gives 360, but each value is written independently.
                        Result += "Verbrauch                    FLOAT NOT NULL,";
                        Result += "EINHEIT                      VARCHAR(10) NOT NULL,";
                        Result += "KostenEinheit                FLOAT NOT NULL,";
                        Result += "KostenGesamt                 FLOAT NOT NULL,";
                        // Remarks are NOT NULL, so a bill without remarks must store an empty
                        // string.
                        Result += "ANMERKUNGEN                  VARCHAR(250) NOT NULL)";
                        break;
                    }

                case DatenbankFormat.SQLCompact_5:
                    {
                        // Must keep the same columns as the Access branch. Only the text types
                        // change, to NVARCHAR.
                        Result += "(NR INT IDENTITY(1,1)        PRIMARY KEY NOT NULL,";
                        Result += "NR_IMMOBILIE                 INT NOT NULL,";
                        Result += "LIEFERANT                    NVARCHAR(250) NOT NULL,";
                        Result += "DatumVON                     DATETIME NOT NULL,";
                        Result += "DatumBIS                     DATETIME NOT NULL,";
                        Result += "Art                          INT NOT NULL,";
                        Result += "Verbrauch                    FLOAT NOT NULL,";
                        Result += "EINHEIT                      NVARCHAR(10) NOT NULL,";
                        Result += "KostenEinheit                FLOAT NOT NULL,";
                        Result += "KostenGesamt                 FLOAT NOT NULL,";
                        Result += "ANMERKUNGEN                  NVARCHAR(250) NOT NULL)";
                        break;
                    }

            }
            return Result;
        }
    }
}
