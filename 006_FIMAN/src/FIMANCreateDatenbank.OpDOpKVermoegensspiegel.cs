using System;
using System.Data.SqlClient;
using System.Data.SqlServerCe;
using System.Windows.Forms;

namespace FIMAN
{
    /// <summary>
    /// Datenbank erstellen (Tabellen)  
    /// </summary>
    public partial class FIMANCreateDatenbank
    {
        #region "Test_Parameter_BLZImport"

        #region "SQL-Text"

        private static String SQL_Text_BLZImport(SQLDatenbank LSQLServer)
        {
            String Anweisung = null;
            #region "create_Anweisung"
            Anweisung = "CREATE TABLE BLZImport ";
            // Produces only the CREATE TABLE prefix if the format matches no case, so a new
            // DatenbankFormat member must be added here. Otherwise the statement fails at
            // ExecuteNonQuery.
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLCompact_4:
                case DatenbankFormat.SQLCompact_35:
                case DatenbankFormat.SQLServer:
                    // The first three formats get VARCHAR columns and SQLCompact_5 gets NVARCHAR
                    // with the same lengths. Column names and lengths must stay equal in both
                    // branches, so code reading the table works on every format.
                    Anweisung = Anweisung + "(NR                   INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    Anweisung = Anweisung + "bzBLZ                 VARCHAR(8) NOT NULL,";
                    Anweisung = Anweisung + "bzBezeichnung         VARCHAR(80) NOT NULL,";
                    Anweisung = Anweisung + "bzKurzbezeichnung     VARCHAR(40) NOT NULL,";
                    Anweisung = Anweisung + "bzPLZ                 VARCHAR(10) NOT NULL,";
                    Anweisung = Anweisung + "bzOrt                 VARCHAR(40) NOT NULL,";
                    Anweisung = Anweisung + "bzBTX_Kennung         VARCHAR(80) NOT NULL)";
                    break;
                case DatenbankFormat.SQLCompact_5:
                    Anweisung = Anweisung + "(NR                   INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    Anweisung = Anweisung + "bzBLZ                 NVARCHAR(8) NOT NULL,";
                    Anweisung = Anweisung + "bzBezeichnung         NVARCHAR(80) NOT NULL,";
                    Anweisung = Anweisung + "bzKurzbezeichnung     NVARCHAR(40) NOT NULL,";
                    Anweisung = Anweisung + "bzPLZ                 NVARCHAR(10) NOT NULL,";
                    Anweisung = Anweisung + "bzOrt                 NVARCHAR(40) NOT NULL,";
                    Anweisung = Anweisung + "bzBTX_Kennung         NVARCHAR(80) NOT NULL)";
                    break;
            }
            #endregion
            return Anweisung;
        }

        private static bool Tabelle_BLZImport_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            Boolean Erstellt = false;
            try
            {
                // No existence check is made here. A second call on a database that already has
                // BLZImport fails at ExecuteNonQuery, and the error is logged and rethrown.
                cmd.CommandText = SQL_Text_BLZImport(LSQLServer);
                cmd.ExecuteNonQuery();
                Erstellt = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_BLZImport_SQL", ex);
                throw;
            }
            finally
            {
                // This runs after both success and the rethrow, so the command's connection is
                // released even when CREATE TABLE fails.
                FIMANDatenbank.CloseDB(cmd);
            }
            // This is reached only on success, because every failure rethrows. Callers therefore
            // never see false from this method.
            return Erstellt;
        }
        #endregion
        #endregion
        #region "Tabelle AFABuchungen"

        /// <summary>
        /// Creates the AFA booking table without checking whether it exists, so the caller must
        /// make sure the table is missing. A failure is logged under this method's name, rethrown,
        /// and the command is closed in either case.
        /// </summary>
        private static Boolean Tabelle_FiBuAFABuchungen_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            Boolean Erstellt = false;
            try
            {
                cmd.CommandText = SQL_Text_AFABuchungen(LSQLServer);
                cmd.ExecuteNonQuery();
                Erstellt = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FiBuAFABuchungen_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return Erstellt;
        }
        #endregion Tabelle AFABuchungen
        #region "Tabelle AFA"

        /// <summary>
        /// Erstellt die AFA Tabelle in der ausgewählten Datenbank.
        /// </summary>
        private static Boolean Tabelle_FiBuAFA_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            Boolean Erstellt = false;
            try
            {
                cmd.CommandText = SQL_Text_AFA(LSQLServer);
                cmd.ExecuteNonQuery();
                Erstellt = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FiBuAFA_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return Erstellt;
        }
        #endregion
        // AKTIENLINKS

        #region "SQL-Text"

        /// <summary>
        /// Speicher für den Aktienquellenlinks.
        /// In diesem Speicher werden für jeden Datensatz ein Link abgelegt.
        /// </summary>
        private static String SQL_Text_AKTIENLINKS(SQLDatenbank LSQLServer)
        {
            String Anweisung = null;
            #region "create_Anweisung"
            Anweisung = "CREATE TABLE AKTIENLINKS ";
            // Both branches differ only in VARCHAR versus nVARCHAR. INHALT is NTEXT and DATUM is
            // DATETIME in both, and every column is NOT NULL, so inserts must supply every field.
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLCompact_4:
                case DatenbankFormat.SQLCompact_35:
                case DatenbankFormat.SQLServer:
                    Anweisung = Anweisung + "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    Anweisung = Anweisung + "ISIN                 VARCHAR(40) NOT NULL,";
                    Anweisung = Anweisung + "WKN                  VARCHAR(40) NOT NULL,";
                    Anweisung = Anweisung + "TICKER               VARCHAR(40) NOT NULL,";
                    Anweisung = Anweisung + "QUELLE               VARCHAR(40) NOT NULL,";
                    Anweisung = Anweisung + "LINK                 VARCHAR(255) NOT NULL,";
                    // INHALT is NTEXT in both branches, unlike the other text columns, so link
                    // content is not bound by a fixed length.
                    Anweisung = Anweisung + "INHALT               NTEXT NOT NULL,";
                    Anweisung = Anweisung + "DATUM                DATETIME NOT NULL)";
                    break;
                case DatenbankFormat.SQLCompact_5:
                    Anweisung = Anweisung + "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    Anweisung = Anweisung + "ISIN                 nVARCHAR(40) NOT NULL,";
                    Anweisung = Anweisung + "WKN                  nVARCHAR(40) NOT NULL,";
                    Anweisung = Anweisung + "TICKER               nVARCHAR(40) NOT NULL,";
                    Anweisung = Anweisung + "QUELLE               nVARCHAR(40) NOT NULL,";
                    Anweisung = Anweisung + "LINK                 nVARCHAR(255) NOT NULL,";
                    Anweisung = Anweisung + "INHALT               NTEXT NOT NULL,";
                    Anweisung = Anweisung + "DATUM                DATETIME NOT NULL)";
                    break;
            }
            #endregion
            return Anweisung;
        }

        /// <summary>
        /// Prüft ob die Tabelle besteht, sonst wird sie erstellt. 
        /// </summary>
        private static Boolean Tabelle_AKTIENLINKS_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            Boolean Erstellt = false;
            // The existence check sits outside the try, so a failure inside TabelleExist is
            // neither logged under this method's name nor followed by CloseDB on the command. When
            // the table already exists the method returns false and leaves the command untouched.
            if (!FIMANDatenbank.TabelleExist("AKTIENLINKS", LSQLServer))
            {
                try
                {
                    cmd.CommandText = SQL_Text_AKTIENLINKS(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Erstellt = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIENLINKS_SqlCe", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd);
                }

            }
            return Erstellt;
        }
        #endregion SQL_Text

        #region "OpD"

        /// <summary>                                   OffeneRechnungsDatenbeleg
        /// Es wird die Datenbank geprüft und ggf. wird die Tabelle OpD erstellt
        /// </summary>
        private static bool Datenbank_TabellenCheck_OpD(SQLDatenbank LSQLServer)
        {
            // Starts at true so that an existing table, or a format not covered by the switch,
            // counts as success. Only the result of a creator call can replace it, and those
            // creators either return true or throw.
            Boolean Erstellt = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLCompact_4:
                    case DatenbankFormat.SQLCompact_35:
                    case DatenbankFormat.SQLServer:
                        // The table is checked here and again inside Tabelle_OpD_SqlCe for the
                        // compact branch. The plain SQL creator has no check of its own, so this
                        // test is what keeps a second CREATE TABLE from failing on an existing
                        // table.
                        if (!FIMANDatenbank.TabelleExist("OpD", LSQLServer))
                        {
                            // The connection-bound command is opened only after the existence
                            // check, so an existing table costs no extra connection. The creator
                            // closes it in its finally block.
                            Erstellt = Tabelle_OpD_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        if (!FIMANDatenbank.TabelleExist("OpD", LSQLServer))
                        {
                            // Datenbank_openSqlCe supplies a SqlCeCommand because SQLCompact_5
                            // goes through the compact provider, while the other three formats
                            // share the SqlClient path above.
                            Erstellt = Tabelle_OpD_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_OpD", ex);
                throw;
            }
            return Erstellt;
        }

        /// <summary>
        /// Erstellt die offne Rechnungsdaten-Tabelle, falls sie noch nicht besteht.
        /// </summary>
        private static Boolean Tabelle_OpD_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            Boolean Erstellt = false;
            try
            {
                // This repeats the caller's check so the method also stays idempotent when called
                // directly. If the table exists, nothing runs, false is returned, and the finally
                // block still closes the command.
                if (!FIMANDatenbank.TabelleExist("OpD", LSQLServer))
                {
                    cmd.CommandText = SQL_Text_OpD(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Erstellt = true;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_OpD_SqlCe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return Erstellt;
        }

        /// <summary>
        /// Erstellt den Vermögensspiegel, falls er noch nicht besteht.
        /// </summary>
        private static Boolean Tabelle_Vermoegensspiegel_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            Boolean Erstellt = false;
            try
            {
                // This repeats the caller's check so a direct call on an existing table returns
                // false instead of failing on CREATE TABLE. The command is still closed in the
                // finally block.
                if (!FIMANDatenbank.TabelleExist("Vermoegensspiegel", LSQLServer))
                {
                    cmd.CommandText = SQL_Text_Vermoegensspiegel(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Erstellt = true;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Vermoegensspiegel_SqlCe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return Erstellt;
        }

        /// <summary>
        /// Erstellt die offne Rechnungsdaten-Tabelle, falls sie noch nicht besteht.
        /// </summary>
        private static Boolean Tabelle_OpK_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            Boolean Erstellt = false;
            try
            {
                // This repeats the caller's check. When the table exists, the result is false and
                // the command is closed in the finally block.
                if (!FIMANDatenbank.TabelleExist("OpK", LSQLServer))
                {
                    cmd.CommandText = SQL_Text_OpK(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Erstellt = true;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_OpK_SqlCe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return Erstellt;
        }

        /// <summary>
        /// Erstellt die offne Rechnungsdaten-Tabelle.
        /// </summary>
        private static Boolean Tabelle_OpD_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            Boolean Erstellt = false;
            try
            {
                cmd.CommandText = SQL_Text_OpD(LSQLServer);
                cmd.ExecuteNonQuery();
                Erstellt = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_OpD_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return Erstellt;
        }

        #region "SQL-Text"

        /// <summary>
        /// Speicherstruktur der Tabelle für Offene Posten Debitoren OpD.
        /// </summary>
        private static String SQL_Text_OpD(SQLDatenbank LSQLServer)
        {
            String Anweisung = null;
            #region "create_Anweisung"
            Anweisung = "CREATE TABLE [OpD] ";
            // Both branches are identical and already use NVARCHAR, so a change to one must be
            // copied to the other to keep the formats in step.
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLCompact_4:
                case DatenbankFormat.SQLCompact_35:
                case DatenbankFormat.SQLServer:
                    Anweisung = Anweisung + "(Nr                              INT IDENTITY(1,1) PRIMARY KEY Not NULL,";
                    Anweisung = Anweisung + "Adresse                          NVARCHAR(40) Not NULL,";
                    Anweisung = Anweisung + "Bemerkung                        NVARCHAR(1000) Not NULL,";
                    Anweisung = Anweisung + "Beleg                            NVARCHAR(40) Not NULL,";
                    Anweisung = Anweisung + "KD                               NVARCHAR(40) Not NULL,";
                    Anweisung = Anweisung + "Waehrung                         NVARCHAR(3) Not NULL,";
                    Anweisung = Anweisung + "Forderungsdatum                  DATETIME Not NULL,";
                    Anweisung = Anweisung + "Termindatum                      DATETIME Not NULL,";
                    // Betrag is FLOAT, which stores amounts as binary floating point, so cent
                    // values may not round-trip exactly.
                    Anweisung = Anweisung + "Betrag                           FLOAT Not NULL,";
                    Anweisung = Anweisung + "Mahnstufe                        INT Not NULL,";
                    Anweisung = Anweisung + "KontoSoll                        NVARCHAR(15) Not NULL,";
                    Anweisung = Anweisung + "KontoHaben                       NVARCHAR(15) Not NULL,";
                    // This is the only nullable column. TIMESTAMP is filled by the database on
                    // each write, so inserts leave it out.
                    Anweisung = Anweisung + "Timestamp                        TIMESTAMP)";
                    break;
                case DatenbankFormat.SQLCompact_5:
                    Anweisung = Anweisung + "(Nr                              INT IDENTITY(1,1) PRIMARY KEY Not NULL,";
                    Anweisung = Anweisung + "Adresse                          NVARCHAR(40) Not NULL,";
                    Anweisung = Anweisung + "Bemerkung                        NVARCHAR(1000) Not NULL,";
                    Anweisung = Anweisung + "Beleg                            NVARCHAR(40) Not NULL,";
                    Anweisung = Anweisung + "KD                               NVARCHAR(40) Not NULL,";
                    Anweisung = Anweisung + "Waehrung                         NVARCHAR(3) Not NULL,";
                    Anweisung = Anweisung + "Forderungsdatum                  DATETIME Not NULL,";
                    Anweisung = Anweisung + "Termindatum                      DATETIME Not NULL,";
                    Anweisung = Anweisung + "Betrag                           FLOAT Not NULL,";
                    Anweisung = Anweisung + "Mahnstufe                        INT Not NULL,";
                    Anweisung = Anweisung + "KontoSoll                        NVARCHAR(15) Not NULL,";
                    Anweisung = Anweisung + "KontoHaben                       NVARCHAR(15) Not NULL,";
                    Anweisung = Anweisung + "Timestamp                        TIMESTAMP)";
                    break;
            }
            #endregion
            return Anweisung;
        }
        #endregion
        #endregion

        #region "Vermoegensspiegel"

        /// <summary>
        /// Erstellt den Vermögensspiegel.
        /// </summary>
        private static bool Tabelle_Vermoegensspiegel_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            Boolean Erstellt = false;
            try
            {
                cmd.CommandText = SQL_Text_Vermoegensspiegel(LSQLServer);
                cmd.ExecuteNonQuery();
                Erstellt = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Vermoegensspiegel_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return Erstellt;
        }

        /// <summary>
        /// Erstellt die Tabelle für Offene Posten Kreditoren OpK.
        /// </summary>
        private static Boolean Tabelle_OpK_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            Boolean Erstellt = false;
            try
            {
                cmd.CommandText = SQL_Text_OpK(LSQLServer);
                cmd.ExecuteNonQuery();
                Erstellt = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_OpK_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return Erstellt;
        }

        #region "SQL-Text"

        /// <summary>
        /// Speicherstruktur der Vermögensspiegel-Tabelle.
        /// </summary>
        private static String SQL_Text_Vermoegensspiegel(SQLDatenbank LSQLServer)
        {
            String Anweisung = null;
            #region "create_Anweisung"
            Anweisung = "CREATE TABLE [Vermoegensspiegel] ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLCompact_4:
                case DatenbankFormat.SQLCompact_35:
                case DatenbankFormat.SQLServer:
                    Anweisung = Anweisung + "(Nr                              INT IDENTITY(1,1) PRIMARY KEY Not NULL,";
                    Anweisung = Anweisung + "Art                              INT Not NULL,";
                    Anweisung = Anweisung + "ZeileBilanzgliederung            INT Not NULL,";
                    Anweisung = Anweisung + "Kontenart                        NVARCHAR(50) Not NULL,";
                    Anweisung = Anweisung + "Konto                            NVARCHAR(15) Not NULL,";
                    Anweisung = Anweisung + "Bezeichnung                      NVARCHAR(250) Not NULL,";
                    Anweisung = Anweisung + "Bemerkung                        NVARCHAR(250) Not NULL,";
                    // StandDatum is stored as NVARCHAR(50) rather than DATETIME, so ordering or
                    // filtering by it compares text, not dates.
                    Anweisung = Anweisung + "StandDatum                       NVARCHAR(50) Not NULL,";
                    Anweisung = Anweisung + "SummeSoll                        FLOAT Not NULL,";
                    Anweisung = Anweisung + "SummeHaben                       FLOAT Not NULL,";
                    Anweisung = Anweisung + "SaldoSoll                        FLOAT Not NULL,";
                    Anweisung = Anweisung + "SaldoHaben                       FLOAT Not NULL,";
                    Anweisung = Anweisung + "Waehrung                         NVARCHAR(3) Not NULL,";
                    Anweisung = Anweisung + "Konto_Anzahl                     INT Not NULL,";
                    Anweisung = Anweisung + "Timestamp                        TIMESTAMP)";
                    break;
                case DatenbankFormat.SQLCompact_5:
                    Anweisung = Anweisung + "(Nr                              INT IDENTITY(1,1) PRIMARY KEY Not NULL,";
                    Anweisung = Anweisung + "Art                              INT Not NULL,";
                    Anweisung = Anweisung + "ZeileBilanzgliederung            INT Not NULL,";
                    Anweisung = Anweisung + "Kontenart                        NVARCHAR(50) Not NULL,";
                    Anweisung = Anweisung + "Konto                            NVARCHAR(15) Not NULL,";
                    Anweisung = Anweisung + "Bezeichnung                      NVARCHAR(250) Not NULL,";
                    Anweisung = Anweisung + "Bemerkung                        NVARCHAR(250) Not NULL,";
                    Anweisung = Anweisung + "StandDatum                       NVARCHAR(50) Not NULL,";
                    Anweisung = Anweisung + "SummeSoll                        FLOAT Not NULL,";
                    Anweisung = Anweisung + "SummeHaben                       FLOAT Not NULL,";
                    Anweisung = Anweisung + "SaldoSoll                        FLOAT Not NULL,";
                    Anweisung = Anweisung + "SaldoHaben                       FLOAT Not NULL,";
                    Anweisung = Anweisung + "Waehrung                         NVARCHAR(3) Not NULL,";
                    Anweisung = Anweisung + "Konto_Anzahl                     INT Not NULL,";
                    Anweisung = Anweisung + "Timestamp                        TIMESTAMP)";
                    break;
            }
            #endregion
            return Anweisung;
        }

        /// <summary>
        /// Speicherstruktur der offenen Rechnungsdaten-Tabelle.
        /// </summary>
        private static String SQL_Text_OpK(SQLDatenbank LSQLServer)
        {
            String Anweisung = null;
            #region "create_Anweisung"
            // This is the same column set as OpD, so the two open-item tables can be read by the
            // same field names. Keep both definitions aligned when one changes.
            Anweisung = "CREATE TABLE [OpK] ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLCompact_4:
                case DatenbankFormat.SQLCompact_35:
                case DatenbankFormat.SQLServer:
                    Anweisung = Anweisung + "(Nr                              INT IDENTITY(1,1) PRIMARY KEY Not NULL,";
                    Anweisung = Anweisung + "Adresse                          NVARCHAR(40) Not NULL,";
                    Anweisung = Anweisung + "Bemerkung                        NVARCHAR(1000) Not NULL,";
                    Anweisung = Anweisung + "Beleg                            NVARCHAR(40) Not NULL,";
                    Anweisung = Anweisung + "KD                               NVARCHAR(40) Not NULL,";
                    Anweisung = Anweisung + "Waehrung                         NVARCHAR(3) Not NULL,";
                    Anweisung = Anweisung + "Forderungsdatum                  DATETIME Not NULL,";
                    Anweisung = Anweisung + "Termindatum                      DATETIME Not NULL,";
                    Anweisung = Anweisung + "Betrag                           FLOAT Not NULL,";
                    Anweisung = Anweisung + "Mahnstufe                        INT Not NULL,";
                    Anweisung = Anweisung + "KontoSoll                        NVARCHAR(15) Not NULL,";
                    Anweisung = Anweisung + "KontoHaben                       NVARCHAR(15) Not NULL,";
                    Anweisung = Anweisung + "Timestamp                        TIMESTAMP)";
                    break;
                case DatenbankFormat.SQLCompact_5:
                    Anweisung = Anweisung + "(Nr                              INT IDENTITY(1,1) PRIMARY KEY Not NULL,";
                    Anweisung = Anweisung + "Adresse                          NVARCHAR(40) Not NULL,";
                    Anweisung = Anweisung + "Bemerkung                        NVARCHAR(1000) Not NULL,";
                    Anweisung = Anweisung + "Beleg                            NVARCHAR(40) Not NULL,";
                    Anweisung = Anweisung + "KD                               NVARCHAR(40) Not NULL,";
                    Anweisung = Anweisung + "Waehrung                         NVARCHAR(3) Not NULL,";
                    Anweisung = Anweisung + "Forderungsdatum                  DATETIME Not NULL,";
                    Anweisung = Anweisung + "Termindatum                      DATETIME Not NULL,";
                    Anweisung = Anweisung + "Betrag                           FLOAT Not NULL,";
                    Anweisung = Anweisung + "Mahnstufe                        INT Not NULL,";
                    Anweisung = Anweisung + "KontoSoll                        NVARCHAR(15) Not NULL,";
                    Anweisung = Anweisung + "KontoHaben                       NVARCHAR(15) Not NULL,";
                    Anweisung = Anweisung + "Timestamp                        TIMESTAMP)";
                    break;
            }
            #endregion
            return Anweisung;
        }
        #endregion

        #region "OffeneRechnungenKreditor"

        /// <summary>
        /// Reports true when the table already existed or the format matches no case, and false
        /// never comes from here: a failed CREATE rethrows instead. Errors are logged under the
        /// name Datenbank_TabellenCheck_OpK, so a log entry with that name can come from either
        /// this method or the OpK check.
        /// </summary>
        private static Boolean Datenbank_TabellenCheck_Vermoegensspiegel(SQLDatenbank LSQLServer)
        {
            Boolean Erstellt = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLCompact_4:
                    case DatenbankFormat.SQLCompact_35:
                    case DatenbankFormat.SQLServer:
                        if (!FIMANDatenbank.TabelleExist("Vermoegensspiegel", LSQLServer))
                        {
                            Erstellt = Tabelle_Vermoegensspiegel_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        if (!FIMANDatenbank.TabelleExist("Vermoegensspiegel", LSQLServer))
                        {
                            Erstellt = Tabelle_Vermoegensspiegel_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                // The logged method name is shared with the OpK check, so search the log by
                // exception rather than by this name alone.
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_OpK", ex);
                throw;
            }
            return Erstellt;
        }

        /// <summary>
        /// Reports true when OpK already existed or was created. A failed CREATE is logged under
        /// this name and rethrown, so false is never returned from here.
        /// </summary>
        private static bool Datenbank_TabellenCheck_OpK(SQLDatenbank LSQLServer)
        {
            Boolean Erstellt = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLCompact_4:
                    case DatenbankFormat.SQLCompact_35:
                    case DatenbankFormat.SQLServer:
                        if (!FIMANDatenbank.TabelleExist("OpK", LSQLServer))
                        {
                            Erstellt = Tabelle_OpK_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        if (!FIMANDatenbank.TabelleExist("OpK", LSQLServer))
                        {
                            Erstellt = Tabelle_OpK_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_OpK", ex);
                throw;
            }
            return Erstellt;
        }

        #endregion
        #endregion

        #region "Tabelle Aktie-Link im Stammdatenbestand"

        private static Boolean Tabelle_AKTIENLINKS_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            Boolean Erstellt = false;
            // The existence check sits outside the try, so when the table already exists the
            // command is returned unclosed and the result is false. The only caller shown has
            // already checked the same name, so this inner check matters only for other callers.
            if (!FIMANDatenbank.TabelleExist("AKTIENLINKS", LSQLServer))
            {
                try
                {
                    cmd.CommandText = SQL_Text_AKTIENLINKS(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Erstellt = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIENLINKS_SQL", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd);
                }
            }
            return Erstellt;
        }

        /// <summary>
        /// Checks AKTIENLINKS once here, and the chosen creator checks again before it runs CREATE
        /// TABLE. When the table exists, no connection is opened and true is returned.
        /// </summary>
        private static Boolean Datenbank_TabellenCheck_AKTIENLINKS(SQLDatenbank LSQLServer)
        {
            Boolean Erstellt = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLCompact_4:
                    case DatenbankFormat.SQLCompact_35:
                    case DatenbankFormat.SQLServer:
                        if (!FIMANDatenbank.TabelleExist("AKTIENLINKS", LSQLServer))
                        {
                            Erstellt = Tabelle_AKTIENLINKS_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        if (!FIMANDatenbank.TabelleExist("AKTIENLINKS", LSQLServer))
                        {
                            Erstellt = Tabelle_AKTIENLINKS_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_AKTIENLINKS", ex);
                throw;
            }
            return Erstellt;
        }

        #endregion

        #region "AKTIEN_VERBINDUNGEN - M:N Tabelle"

        /// <summary>
        /// Erstellt die aktieninformations-NxM-Tabelle, falls sie noch nicht besteht.
        /// </summary>
        private static Boolean Datenbank_TabellenCheck_AKTIEN_VERKNUEPFUNGEN(SQLDatenbank LSQLServer)
        {
            Boolean Erstellt = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLCompact_4:
                    case DatenbankFormat.SQLCompact_35:
                    case DatenbankFormat.SQLServer:
                        if (!FIMANDatenbank.TabelleExist("AKTIEN_VERKNUEPFUNGEN", LSQLServer))
                        {
                            Erstellt = Tabelle_AKTIEN_VERKNUEPFUNGEN_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        if (!FIMANDatenbank.TabelleExist("AKTIEN_VERKNUEPFUNGEN", LSQLServer))
                        {
                            Erstellt = Tabelle_AKTIEN_VERKNUEPFUNGEN_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_AKTIEN_VERBINDUNGEN", ex);
                throw;
            }
            return Erstellt;
        }
    #endregion

        #region "AKTIEN_VERBINDUNGEN - 1:N Tabelle"

        /// <summary>
        /// Erstellt die aktieninformations-1:N-Tabelle, falls sie noch nicht besteht.
        /// </summary>
        private static Boolean Datenbank_TabellenCheck_AKTIEN_VERBINDUNGEN(SQLDatenbank LSQLServer)
        {
            Boolean Erstellt = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLCompact_4:
                    case DatenbankFormat.SQLCompact_35:
                    case DatenbankFormat.SQLServer:
                        if (!FIMANDatenbank.TabelleExist("AKTIEN_VERBINDUNGEN", LSQLServer))
                        {
                            Erstellt = Tabelle_AKTIEN_VERBINDUNGEN_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        if (!FIMANDatenbank.TabelleExist("AKTIEN_VERBINDUNGEN", LSQLServer))
                        {
                            Erstellt = Tabelle_AKTIEN_VERBINDUNGEN_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_AKTIEN_VERBINDUNGEN", ex);
                throw;
            }
            return Erstellt;
        }
        #endregion

        #region "FiBuUSER - Tabelle"

        /// <summary>
        /// Erstellt die Benutzer-Tabelle, falls sie noch nicht besteht.
        /// </summary>
        private static Boolean Tabelle_FiBuUSER_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            Boolean Erstellt = false;
            try
            {
                // This is the only guard against creating the table twice. Return values: true
                // when it was created, false when it already existed. Any failure is logged and
                // rethrown after CloseDB has run.
                if (!FIMANDatenbank.TabelleExist("FiBuUSER", LSQLServer))
                {
                    cmd.CommandText = SQL_Text_USER(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Erstellt = true;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FiBuUSER_SqlCe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return Erstellt;
        }
        #endregion

        #region "Dauerbuchung"

        /// <summary>
        /// This has no existence check. It relies on Datenbank_TabellenCheck_Dauerbuchung having
        /// found the table missing, otherwise CREATE TABLE fails and the error is rethrown.
        /// </summary>
        private static Boolean Tabelle_DAUERBUCHUNG_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            Boolean Erstellt = false;
            try
            {
                cmd.CommandText = SQL_Text_Dauerbuchung(LSQLServer);
                cmd.ExecuteNonQuery();
                Erstellt = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_DAUERBUCHUNG_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return Erstellt;
        }

        /// <summary>
        /// Leads the SqlClient formats to the creator without an inner check and SQLCompact_5 to
        /// the one with a check. In both paths the creator releases the command through CloseDB.
        /// </summary>
        private static Boolean Datenbank_TabellenCheck_Dauerbuchung(SQLDatenbank LSQLServer)
        {
            Boolean Erstellt = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLCompact_4:
                    case DatenbankFormat.SQLCompact_35:
                    case DatenbankFormat.SQLServer:
                        if (!FIMANDatenbank.TabelleExist("Dauerbuchung", LSQLServer))
                        {
                            Erstellt = Tabelle_DAUERBUCHUNG_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        if (!FIMANDatenbank.TabelleExist("Dauerbuchung", LSQLServer))
                        {
                            Erstellt = Tabelle_Dauerbuchung_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_Dauerbuchung", ex);
                throw;
            }
            return Erstellt;
        }

        private static Boolean Tabelle_Dauerbuchung_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            Boolean Erstellt = false;
            try
            {
                // This repeats the caller's check. When the table exists, the result is false and
                // the command is still closed.
                if (!FIMANDatenbank.TabelleExist("Dauerbuchung", LSQLServer))
                {
                    cmd.CommandText = SQL_Text_Dauerbuchung(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Erstellt = true;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Dauerbuchung_SqlCe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return Erstellt;
        }

        #region "SQL-Text"

        /// <summary>
        /// Speicherstruktur der Buchhaltung-Dauerbuchungs-Tabelle
        /// </summary>
        private static String SQL_Text_Dauerbuchung(SQLDatenbank LSQLServer)
        {
            String Anweisung = null;
            #region "create_Anweisung"
            Anweisung = "CREATE TABLE Dauerbuchung ";
            // The only branch differences are VARCHAR versus nVARCHAR. FRIST is INT, and TERMIN,
            // like DATUM, is DATETIME, all NOT NULL.
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLCompact_4:
                case DatenbankFormat.SQLCompact_35:
                case DatenbankFormat.SQLServer:
                    Anweisung = Anweisung + "(NR                              INT IDENTITY(1,1) PRIMARY KEY  Not NULL,";
                    Anweisung = Anweisung + "NAME                             VARCHAR(250) Not NULL,";
                    Anweisung = Anweisung + "DATUM                            DATETIME Not NULL,";
                    Anweisung = Anweisung + "BELEG                            VARCHAR(250) Not NULL,";
                    Anweisung = Anweisung + "SOLL                             VARCHAR(15) Not NULL,";
                    Anweisung = Anweisung + "HABEN                            VARCHAR(15) Not NULL,";
                    Anweisung = Anweisung + "BETRAG                           FLOAT Not NULL,";
                    Anweisung = Anweisung + "TEXT1                            VARCHAR(250) Not NULL,";
                    Anweisung = Anweisung + "TEXT2                            VARCHAR(250) Not NULL,";
                    Anweisung = Anweisung + "TEXT3                            VARCHAR(250) Not NULL,";
                    Anweisung = Anweisung + "TERMIN                           DATETIME Not NULL,";
                    Anweisung = Anweisung + "FRIST                            INT Not NULL)";
                    break;
                case DatenbankFormat.SQLCompact_5:
                    Anweisung = Anweisung + "(NR                              INT IDENTITY(1,1) PRIMARY KEY  Not NULL,";
                    Anweisung = Anweisung + "NAME                             nVARCHAR(250) Not NULL,";
                    Anweisung = Anweisung + "DATUM                            DATETIME Not NULL,";
                    Anweisung = Anweisung + "BELEG                            nVARCHAR(250) Not NULL,";
                    Anweisung = Anweisung + "SOLL                             nVARCHAR(15) Not NULL,";
                    Anweisung = Anweisung + "HABEN                            nVARCHAR(15) Not NULL,";
                    Anweisung = Anweisung + "BETRAG                           FLOAT Not NULL,";
                    Anweisung = Anweisung + "TEXT1                            nVARCHAR(250) Not NULL,";
                    Anweisung = Anweisung + "TEXT2                            nVARCHAR(250) Not NULL,";
                    Anweisung = Anweisung + "TEXT3                            nVARCHAR(250) Not NULL,";
                    Anweisung = Anweisung + "TERMIN                           DATETIME Not NULL,";
                    Anweisung = Anweisung + "FRIST                            INT Not NULL)";
                    break;
            }
            #endregion
            return Anweisung;
        }
        #endregion
        #endregion
        #region "AKTIEN Index - Create Table"
        /// <summary>
        /// Creates the AKTIEN table only when TabelleExist reports it missing, and then passes the
        /// command to CloseDB, as the other SqlCe creators do. LMandant is not read in the shown body.
        /// </summary>
        private static Boolean Tabelle_AKTIEN_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean Erstellt = false;
            if (!FIMANDatenbank.TabelleExist("AKTIEN", LSQLServer))
            {
                try
                {
                    cmd.CommandText = SQL_Text_AKTIEN(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Erstellt = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIEN_SqlCe", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd);
                }
            }
            return Erstellt;
        }
        #endregion
    }
}
