using FIMAN;
using KONST = FIMAN;
using FIMANHelper;
using ObteNix;
using Newtonsoft.Json;
using System;
using System.Data.SqlClient;
using System.Data.SqlServerCe;
using System.Windows.Forms;

namespace FIMAN
{
    public partial class FIMANCreateDatenbank
    {
        /// <summary>
        /// Runs the statement without checking whether the table exists, so the caller must check
        /// first, or the CREATE TABLE fails and the exception is logged and rethrown.
        /// </summary>
        static private bool Tabelle_HBCIAuszug_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer, string LStr_Tabelle)
        {
            bool RBool_Return = false;
            try
            {
                cmd.CommandText = SQL_Text_HBCIAuszug(LSQLServer, LStr_Tabelle);
                cmd.ExecuteNonQuery();

                RBool_Return = true;
                return RBool_Return;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                throw;
            }
            finally
            {
                // The finally block closes the command on every path, including after a rethrow,
                // so the caller must not reuse the command afterwards.
                FIMANDatenbank.CloseDB(cmd);
            }
        }
        #region SQL_Text_Ueberweisung
        /// <summary>
        /// Unlike the FiBuKONTENPLAN variant this method has no existence check; calling it for a
        /// table that already exists throws.
        /// </summary>
        static private bool Tabelle_Ueberweisung_SQL(SqlCommand cmd, SQLDatenbank LSQLServer, string LStr_Tabelle)
        {
            bool RBool_Return = false;
            try
            {
                cmd.CommandText = SQL_Text_Ueberweisungen(LSQLServer, LStr_Tabelle);
                cmd.ExecuteNonQuery();

                RBool_Return = true;
                return RBool_Return;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
        }
        #endregion SQL_Text_Ueberweisung

        #region FiBu
        #region KONTENPLAN
        static private bool Tabelle_FiBuKONTENPLAN_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool RBool_Return = false;
            try
            {

                // The existence check is repeated here although the caller already checked, so a
                // direct call never tries to create the table twice; when the table exists the
                // method returns false without executing anything.
                if (!FIMANDatenbank.TabelleExist("FiBuKONTENPLAN", LSQLServer))
                {
                    cmd.CommandText = SQL_Text_KontenPlan(LSQLServer);
                    cmd.ExecuteNonQuery();

                    RBool_Return = true;
                }
                return RBool_Return;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
        }
        static private string SQL_Text_KontenPlan(SQLDatenbank LSQLServer)
        {
            string Str_Befehl = null;

            Str_Befehl = "CREATE TABLE FiBuKONTENPLAN ";
            // Both compact formats share one column layout; they differ only in VARCHAR versus
            // NVARCHAR text columns, so a column added here must be added to the SQLCompact_5
            // branch as well or the two formats drift apart.
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case KONST.DatenbankFormat.SQLCompact_4_2:
                case KONST.DatenbankFormat.SQLCompact_4_3:
                    Str_Befehl += "(kp_ID INT IDENTITY(1,1) PRIMARY KEY  Not NULL,";
                    Str_Befehl += "kp_BUCHUNGSJAHR                     VARCHAR(4) Not NULL,";
                    Str_Befehl += "kp_NUMMER                           VARCHAR(15) Not NULL,";
                    Str_Befehl += "kp_KURZZEICHEN                      VARCHAR(15) Not NULL,";
                    Str_Befehl += "kp_NAMEN1                           VARCHAR(40) Not NULL,";
                    Str_Befehl += "kp_NAMEN2                           VARCHAR(40) Not NULL,";
                    Str_Befehl += "kp_NAMEN3                           VARCHAR(40) Not NULL,";
                    Str_Befehl += "kp_NAMEN4                           VARCHAR(40) Not NULL,";
                    Str_Befehl += "kp_NAMEN5                           VARCHAR(40) Not NULL,";
                    Str_Befehl += "kp_NAMEN6                           VARCHAR(40) Not NULL,";
                    Str_Befehl += "kp_UNTERKONTO                       VARCHAR(15) Not NULL,";
                    Str_Befehl += "kp_ANLEGEN                          DATETIME Not NULL,";
                    Str_Befehl += "kp_KLASSE                           INT Not NULL,";
                    Str_Befehl += "kp_KONTO_BELEGT                     INT NOT NULL,";
                    Str_Befehl += "kp_KONTENART_GLIEDERUNG_EINFACH     INT NOT NULL,";
                    Str_Befehl += "kp_STEUERKENNUNG                    INT NOT NULL,";
                    Str_Befehl += "kp_KONTENART_GLIEDERUNG_KOMPLEX     INT NOT NULL,";
                    Str_Befehl += "kp_ERLOESBERICHTIGUNG                VARCHAR(15) NOT NULL,";
                    Str_Befehl += "kp_SKONTO                           INT NOT NULL,";
                    Str_Befehl += "kp_INDEX1                           INT NOT NULL,";
                    Str_Befehl += "kp_INDEX2                           INT NOT NULL,";
                    Str_Befehl += "kp_INDEX5                           FLOAT NOT NULL,";
                    Str_Befehl += "kp_UST_VORANMELDUNG_SPALTE          INT NOT NULL,";
                    Str_Befehl += "kp_UST_VORANMELDUNG_KENNUNG         INT NOT NULL,";
                    Str_Befehl += "kp_UST_JAHRESMELDUNG_SPALTE         INT NOT NULL,";
                    Str_Befehl += "kp_UST_JAHRESMELDUNG_KENNUNG        INT NOT NULL,";
                    Str_Befehl += "kp_POS_GLIEDERUNG                   INT NOT NULL,";
                    Str_Befehl += "ad_ID                               INT NOT NULL,";
                    Str_Befehl += "kp_RESERVE1                         VARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_RESERVE2                         VARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_ONLINE                           INT NOT NULL,";
                    Str_Befehl += "kp_BANK                             VARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_BLZ                              VARCHAR(8) NOT NULL,";
                    Str_Befehl += "kp_IBAN                             VARCHAR(34) NOT NULL,";
                    Str_Befehl += "kp_KONTONUMMER                      VARCHAR(15) NOT NULL,";
                    Str_Befehl += "kp_KENNUNG1                         INT NOT NULL,";
                    Str_Befehl += "kp_KENNUNG1_TEXT                    VARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_KENNUNG1_USER                    VARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_KENNWORT                         VARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_KENNUNG2                         INT NOT NULL,";
                    Str_Befehl += "kp_KENNUNG2_TEXT                    VARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_KENNUNG2_USER                    VARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_KENNUNG2_KENNWORT                VARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_KENNUNG3                         INT NOT NULL,";
                    Str_Befehl += "kp_KENNUNG3_TEXT                    VARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_KENNUNG3_USER                    VARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_KENNUNG3_KENNWORT                VARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_KENNUNG4                         INT NOT NULL,";
                    Str_Befehl += "kp_KENNUNG4_TEXT                    VARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_KENNUNG4_USER                    VARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_KENNUNG4_KENNWORT                VARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_SUMME_SOLL                       FLOAT NOT NULL,";
                    Str_Befehl += "kp_SUMME_HABEN                      FLOAT NOT NULL,";
                    Str_Befehl += "kp_Sparkonto                        INT NOT NULL,";
                    Str_Befehl += "kp_Kontosperre                      INT NOT NULL,";
                    // A TIMESTAMP column is filled by the engine on every insert and update, so it
                    // is left nullable and never set by inserts.
                    Str_Befehl += "kp_Timestamp                        TIMESTAMP,";
                    Str_Befehl += "kp_SPALTE                           INT Not NULL,";
                    // Every column except the identity key and the timestamp is NOT NULL, so any
                    // insert into this table must supply a value for each of them, using empty
                    // text or zero where nothing applies.
                    Str_Befehl += "kp_ZEILE                            INT Not NULL)";
                    break;
                case KONST.DatenbankFormat.SQLCompact_5:
                    Str_Befehl += "(kp_ID                              INT IDENTITY(1,1) PRIMARY KEY Not NULL,";
                    Str_Befehl += "kp_BUCHUNGSJAHR                     NVARCHAR(4) Not NULL,";
                    Str_Befehl += "kp_NUMMER                           NVARCHAR(15) Not NULL,";
                    Str_Befehl += "kp_KURZZEICHEN                      NVARCHAR(15) Not NULL,";
                    Str_Befehl += "kp_NAMEN1                           NVARCHAR(40) Not NULL,";
                    Str_Befehl += "kp_NAMEN2                           NVARCHAR(40) Not NULL,";
                    Str_Befehl += "kp_NAMEN3                           NVARCHAR(40) Not NULL,";
                    Str_Befehl += "kp_NAMEN4                           NVARCHAR(40) Not NULL,";
                    Str_Befehl += "kp_NAMEN5                           NVARCHAR(40) Not NULL,";
                    Str_Befehl += "kp_NAMEN6                           NVARCHAR(40) Not NULL,";
                    Str_Befehl += "kp_UNTERKONTO                       NVARCHAR(15) Not NULL,";
                    Str_Befehl += "kp_ANLEGEN                          DATETIME Not NULL,";
                    Str_Befehl += "kp_KLASSE                           INT Not NULL,";
                    Str_Befehl += "kp_KONTO_BELEGT                     INT NOT NULL,";
                    Str_Befehl += "kp_KONTENART_GLIEDERUNG_EINFACH     INT NOT NULL,";
                    Str_Befehl += "kp_STEUERKENNUNG                    INT NOT NULL,";
                    Str_Befehl += "kp_KONTENART_GLIEDERUNG_KOMPLEX     INT NOT NULL,";
                    Str_Befehl += "kp_ERLOESBERICHTIGUNG               NVARCHAR(15) NOT NULL,";
                    Str_Befehl += "kp_SKONTO                           INT NOT NULL,";
                    Str_Befehl += "kp_INDEX1                           INT NOT NULL,";
                    Str_Befehl += "kp_INDEX2                           INT NOT NULL,";
                    Str_Befehl += "kp_INDEX5                           FLOAT NOT NULL,";
                    Str_Befehl += "kp_UST_VORANMELDUNG_SPALTE          INT NOT NULL,";
                    Str_Befehl += "kp_UST_VORANMELDUNG_KENNUNG         INT NOT NULL,";
                    Str_Befehl += "kp_UST_JAHRESMELDUNG_SPALTE         INT NOT NULL,";
                    Str_Befehl += "kp_UST_JAHRESMELDUNG_KENNUNG        INT NOT NULL,";
                    Str_Befehl += "kp_POS_GLIEDERUNG                   INT NOT NULL,";
                    Str_Befehl += "ad_ID                               INT NOT NULL,";
                    Str_Befehl += "kp_RESERVE1                         NVARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_RESERVE2                         NVARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_ONLINE                           INT NOT NULL,";
                    Str_Befehl += "kp_BANK                             NVARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_BLZ                              NVARCHAR(8) NOT NULL,";
                    Str_Befehl += "kp_IBAN                             NVARCHAR(34) NOT NULL,";
                    Str_Befehl += "kp_KONTONUMMER                      NVARCHAR(15) NOT NULL,";
                    Str_Befehl += "kp_KENNUNG1                         INT NOT NULL,";
                    Str_Befehl += "kp_KENNUNG1_TEXT                    NVARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_KENNUNG1_USER                    NVARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_KENNWORT                         NVARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_KENNUNG2                         INT NOT NULL,";
                    Str_Befehl += "kp_KENNUNG2_TEXT                    NVARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_KENNUNG2_USER                    NVARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_KENNUNG2_KENNWORT                NVARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_KENNUNG3                         INT NOT NULL,";
                    Str_Befehl += "kp_KENNUNG3_TEXT                    NVARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_KENNUNG3_USER                    NVARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_KENNUNG3_KENNWORT                NVARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_KENNUNG4                         INT NOT NULL,";
                    Str_Befehl += "kp_KENNUNG4_TEXT                    NVARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_KENNUNG4_USER                    NVARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_KENNUNG4_KENNWORT                NVARCHAR(40) NOT NULL,";
                    Str_Befehl += "kp_SUMME_SOLL                       FLOAT NOT NULL,";
                    Str_Befehl += "kp_SUMME_HABEN                      FLOAT NOT NULL,";
                    Str_Befehl += "kp_Sparkonto                        INT NOT NULL,";
                    Str_Befehl += "kp_Kontosperre                      INT NOT NULL,";
                    Str_Befehl += "kp_Timestamp                        TIMESTAMP,";
                    Str_Befehl += "kp_SPALTE                           INT Not NULL,";
                    Str_Befehl += "kp_ZEILE                            INT Not NULL)";
                    break;
                // An unlisted format leaves only "CREATE TABLE FiBuKONTENPLAN " with no column
                // list, which the engine rejects when the command is executed.
                default:
                    break;
            }
            return Str_Befehl;
        }
        static private bool Datenbank_TabellenCheck_FiBuKONTENPLAN(SQLDatenbank LSQLServer)
        {
            // Starts as true so that a table which already exists counts as success; it only
            // becomes false when the creating method reports it did nothing.
            bool RBool_Return = true;
            try
            {
                // The 4.2 and 4.3 formats are opened through the SqlClient path and the 5 format
                // through the SqlCeClient path; the connection type handed on must match the
                // command type the creating method expects.
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case KONST.DatenbankFormat.SQLCompact_4_2:
                    case KONST.DatenbankFormat.SQLCompact_4_3:
                        if (!FIMANDatenbank.TabelleExist("FiBuKONTENPLAN", LSQLServer))
                        {
                            RBool_Return = Tabelle_FiBuKONTENPLAN_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }
                        break;
                    case KONST.DatenbankFormat.SQLCompact_5:
                        if (!FIMANDatenbank.TabelleExist("FiBuKONTENPLAN", LSQLServer))
                        {
                            RBool_Return = Tabelle_FiBuKONTENPLAN_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                        break;
                }
                return RBool_Return;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                throw;
            }
        }
        /// <summary>
        /// Compact-format twin of Tabelle_FiBuKONTENPLAN_SQL; it builds the same statement, and the
        /// command is closed in the finally block whether or not creation succeeds.
        /// </summary>
        static private bool Tabelle_FiBuKONTENPLAN_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool RBool_Return = false;
            try
            {

                if (!FIMANDatenbank.TabelleExist("FiBuKONTENPLAN", LSQLServer))
                {
                    cmd.CommandText = SQL_Text_KontenPlan(LSQLServer);
                    cmd.ExecuteNonQuery();

                    RBool_Return = true;
                }
                return RBool_Return;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
        }
        #endregion KONTENPLAN

        #region BankingKontoauszug
        /// <summary>
        ///   BankingKontoauszug
        /// </summary>
        static private string SQL_Text_BankingKontoauszug(SQLDatenbank LSQLServer)
        {
            String Str_Befehl = null;

            Str_Befehl = "CREATE TABLE [BankingKontoauszug] ";
            // Text columns of the two older formats use VARCHAR and those of the 5 format use
            // nVARCHAR; the lengths must stay the same in both branches.
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case KONST.DatenbankFormat.SQLCompact_4_2:
                case KONST.DatenbankFormat.SQLCompact_4_3:
                    Str_Befehl += "(NR                      INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    Str_Befehl += "KontoNummer              VARCHAR(15) NOT NULL,";
                    Str_Befehl += "ValidityDate             DATETIME NOT NULL,";
                    Str_Befehl += "EntryDate                DATETIME NOT NULL,";
                    Str_Befehl += "BusinessTransactionText  VARCHAR(250) NOT NULL,";
                    Str_Befehl += "Amount                   FLOAT NOT NULL,";
                    Str_Befehl += "CurrencyCode             VARCHAR(250) NOT NULL,";
                    Str_Befehl += "OriginalCurrencyCode     VARCHAR(250) NOT NULL,";
                    Str_Befehl += "OriginalAmount           FLOAT NOT NULL,";
                    Str_Befehl += "VerwendungsZweck0        VARCHAR(250) NOT NULL,";
                    Str_Befehl += "Verwendungszweck1        VARCHAR(250) NOT NULL,";
                    Str_Befehl += "Verwendungszweck2        VARCHAR(250) NOT NULL,";
                    Str_Befehl += "Verwendungszweck3        VARCHAR(250) NOT NULL,";
                    Str_Befehl += "Verwendungszweck4        VARCHAR(250) NOT NULL,";
                    Str_Befehl += "VerwendungsZweck5        VARCHAR(250) NOT NULL,";
                    Str_Befehl += "BusinessTransactionCode  VARCHAR(250) NOT NULL,";
                    Str_Befehl += "InstitutionReference     VARCHAR(250) NOT NULL,";
                    Str_Befehl += "PrimaNoteNumber          VARCHAR(250) NOT NULL,";
                    Str_Befehl += "TextKeySupplement        VARCHAR(250) NOT NULL,";
                    Str_Befehl += "TransactionType          VARCHAR(250) NOT NULL,";
                    Str_Befehl += "UeberweisungsName        VARCHAR(250) NOT NULL,";
                    Str_Befehl += "AccountNumber            VARCHAR(250) NOT NULL,";
                    Str_Befehl += "Bankcode                 VARCHAR(250) NOT NULL)";

                    break;
                case KONST.DatenbankFormat.SQLCompact_5:
                    Str_Befehl += "(NR                      INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    Str_Befehl += "KontoNummer              nVARCHAR(15) NOT NULL,";
                    Str_Befehl += "ValidityDate             DATETIME NOT NULL,";
                    Str_Befehl += "EntryDate                DATETIME NOT NULL,";
                    Str_Befehl += "BusinessTransactionText  nVARCHAR(250) NOT NULL,";
                    Str_Befehl += "Amount                   FLOAT NOT NULL,";
                    Str_Befehl += "CurrencyCode             nVARCHAR(250) NOT NULL,";
                    Str_Befehl += "OriginalCurrencyCode     nVARCHAR(250) NOT NULL,";
                    Str_Befehl += "OriginalAmount           FLOAT NOT NULL,";
                    Str_Befehl += "VerwendungsZweck0        nVARCHAR(250) NOT NULL,";
                    Str_Befehl += "Verwendungszweck1        nVARCHAR(250) NOT NULL,";
                    Str_Befehl += "Verwendungszweck2        nVARCHAR(250) NOT NULL,";
                    Str_Befehl += "Verwendungszweck3        nVARCHAR(250) NOT NULL,";
                    Str_Befehl += "Verwendungszweck4        nVARCHAR(250) NOT NULL,";
                    Str_Befehl += "VerwendungsZweck5        nVARCHAR(250) NOT NULL,";
                    Str_Befehl += "BusinessTransactionCode  nVARCHAR(250) NOT NULL,";
                    Str_Befehl += "InstitutionReference     nVARCHAR(250) NOT NULL,";
                    Str_Befehl += "PrimaNoteNumber          nVARCHAR(250) NOT NULL,";
                    Str_Befehl += "TextKeySupplement        nVARCHAR(250) NOT NULL,";
                    Str_Befehl += "TransactionType          nVARCHAR(250) NOT NULL,";
                    Str_Befehl += "UeberweisungsName        nVARCHAR(250) NOT NULL,";
                    Str_Befehl += "AccountNumber            nVARCHAR(250) NOT NULL,";
                    Str_Befehl += "Bankcode                 nVARCHAR(250) NOT NULL)";
                    break;
                // For an unlisted format the statement ends without a column list and fails when
                // it is executed.
                default:
                    break;
            }
            return Str_Befehl;
        }
        /// <summary>
        /// Only the SqlClient path is provided here; the caller decides whether the table is
        /// missing before calling.
        /// </summary>
        static private bool Tabelle_BankingKontoauszug_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool RBool_Return = false;
            try
            {
                cmd.CommandText = SQL_Text_BankingKontoauszug(LSQLServer);
                cmd.ExecuteNonQuery();

                RBool_Return = true;
                return RBool_Return;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
        }
        #endregion BankingKontoauszug
        #region EigeneBanken
        /// <summary>
        ///   EigeneBanken
        /// </summary>
        static private bool Tabelle_EigeneBanken_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool RBool_Return = false;
            try
            {
                cmd.CommandText = SQL_Text_EigeneBanken(LSQLServer);
                cmd.ExecuteNonQuery();

                RBool_Return = true;
                return RBool_Return;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
        }
        #endregion EigeneBanken
        #endregion FiBu

        #region Immobilien
        /// <summary>
        /// LMandant is passed in but not used by either branch here.
        /// </summary>
        static private bool Datenbank_TabellenCheck_ImmobilienANSCHAFFUNGEN(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool RBool_Return = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case KONST.DatenbankFormat.SQLCompact_4_2:
                    case KONST.DatenbankFormat.SQLCompact_4_3:
                        if (!FIMANDatenbank.TabelleExist("ANSCHAFFUNGEN", LSQLServer))
                        {
                            RBool_Return = Tabelle_ImmobilienANSCHAFFUNGEN_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }
                        break;
                    case KONST.DatenbankFormat.SQLCompact_5:
                        if (!FIMANDatenbank.TabelleExist("ANSCHAFFUNGEN", LSQLServer))
                        {
                            RBool_Return = Tabelle_ImmobilienANSCHAFFUNGEN_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                        break;
                }
                return RBool_Return;
            }
            catch (Exception ex)
            {
                // The log names a fixed method label instead of reading it by reflection, so
                // renaming the method does not change the logged name.
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_ANSCHAFFUNGEN", ex);
                throw;
            }
        }
        #endregion Immobilien

        #region Fuhrpark
        /// <summary>
        /// Same pattern as the property purchases check, applied to the FuhrparkANSCHAFFUNGEN
        /// table.
        /// </summary>
        static private bool Datenbank_TabellenCheck_FuhrparkANSCHAFFUNGEN(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool RBool_Return = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case KONST.DatenbankFormat.SQLCompact_4_2:
                    case KONST.DatenbankFormat.SQLCompact_4_3:
                        if (!FIMANDatenbank.TabelleExist("FuhrparkANSCHAFFUNGEN", LSQLServer))
                        {
                            RBool_Return = Tabelle_FuhrparkANSCHAFFUNGEN_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }
                        break;
                    case KONST.DatenbankFormat.SQLCompact_5:
                        if (!FIMANDatenbank.TabelleExist("FuhrparkANSCHAFFUNGEN", LSQLServer))
                        {
                            RBool_Return = Tabelle_FuhrparkANSCHAFFUNGEN_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                        break;
                }
                return RBool_Return;
            }
            catch (Exception ex)
            {
                // This logs the same fixed label as the property purchases check, so the log alone
                // does not show which of the two failed.
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_ANSCHAFFUNGEN", ex);
                throw;
            }
        }
        static private bool Datenbank_TabellenCheck_FuhrparkZaehler(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool RBool_Return = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case KONST.DatenbankFormat.SQLCompact_4_2:
                    case KONST.DatenbankFormat.SQLCompact_4_3:
                        if (!FIMANDatenbank.TabelleExist("FuhrparkZaehler", LSQLServer))
                        {
                            // Only the SqlClient path receives LMandant, because it alone sets a
                            // command timeout from it.
                            RBool_Return = Tabelle_FuhrparkZAEHLER_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer, LMandant);
                        }
                        break;
                    case KONST.DatenbankFormat.SQLCompact_5:
                        if (!FIMANDatenbank.TabelleExist("FuhrparkZaehler", LSQLServer))
                        {
                            RBool_Return = Tabelle_FuhrparkZAEHLER_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                        break;
                }
                return RBool_Return;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                throw;
            }
        }
        static private bool Tabelle_FuhrparkZAEHLER_SQL(SqlCommand cmd, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool RBool_Return = false;
            try
            {
                cmd.CommandText = SQL_Text_Fuhrpark_ZAEHLER(LSQLServer);
                // The timeout must be set before ExecuteNonQuery to take effect for this
                // statement.
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.ExecuteNonQuery();

                RBool_Return = true;
                return RBool_Return;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
        }
        static private string SQL_Text_Fuhrpark_ZAEHLER(SQLDatenbank LSQLServer)
        {
            string Str_Befehl = null;
            Str_Befehl = "CREATE TABLE FuhrparkZaehler ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case KONST.DatenbankFormat.SQLCompact_4_2:
                case KONST.DatenbankFormat.SQLCompact_4_3:
                    Str_Befehl += "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    // NR_Fuhrpark holds the number of the vehicle a reading belongs to; the table
                    // declares no foreign key, so the engine does not check that the vehicle
                    // exists.
                    Str_Befehl += "NR_Fuhrpark                  INT NOT NULL,";
                    Str_Befehl += "ZAEHLER_BESCHREIBUNG         VARCHAR(40) NOT NULL,";
                    Str_Befehl += "ANMERKUNGEN                  VARCHAR(120) NOT NULL,";
                    Str_Befehl += "EINHEIT                      VARCHAR(10) NOT NULL,";
                    Str_Befehl += "ZAEHLER_NUMMER               VARCHAR(40) NOT NULL,";
                    // Meter readings are stored as FLOAT, so fractional units can be kept, but the
                    // values are binary approximations.
                    Str_Befehl += "ZAEHLER_STAND_NEU            FLOAT NOT NULL,";
                    Str_Befehl += "DATUM                        DATETIME NOT NULL)";
                    break;
                case KONST.DatenbankFormat.SQLCompact_5:
                    Str_Befehl += "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    Str_Befehl += "NR_Fuhrpark                  INT NOT NULL,";
                    Str_Befehl += "ZAEHLER_BESCHREIBUNG         NVARCHAR(40) NOT NULL,";
                    Str_Befehl += "ANMERKUNGEN                  NVARCHAR(120) NOT NULL,";
                    Str_Befehl += "EINHEIT                      NVARCHAR(10) NOT NULL,";
                    Str_Befehl += "ZAEHLER_NUMMER               NVARCHAR(40) NOT NULL,";
                    Str_Befehl += "ZAEHLER_STAND_NEU            FLOAT NOT NULL,";
                    Str_Befehl += "DATUM                        DATETIME NOT NULL)";
                    break;
                default:
                    break;
            }
            return Str_Befehl;
        }
        /// <summary>
        /// The compact path sets no timeout from the client settings and keeps the command's
        /// default.
        /// </summary>
        static private bool Tabelle_FuhrparkZAEHLER_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool RBool_Return = false;
            try
            {
                cmd.CommandText = SQL_Text_Fuhrpark_ZAEHLER(LSQLServer);
                cmd.ExecuteNonQuery();

                RBool_Return = true;
                return RBool_Return;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
        }
        #endregion Fuhrpark

        #region GuV
        /// <summary>
        ///   Gehalt
        /// </summary>
        static private string SQL_Text_Gehalt(SQLDatenbank LSQLServer)
        {
            String Str_Befehl = null;
            Str_Befehl = "CREATE TABLE [Gehalt] ";
            // All three formats share one NVARCHAR layout, so this table needs no per-format
            // branch.
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case KONST.DatenbankFormat.SQLCompact_4_2:
                case KONST.DatenbankFormat.SQLCompact_4_3:
                case KONST.DatenbankFormat.SQLCompact_5:
                    Str_Befehl += "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    // Year and month are stored as separate integers, for example Jahr 2020 and
                    // Monat 3, so nothing here stops a month outside 1 to 12.
                    Str_Befehl += "Jahr                         INT NOT NULL,";
                    Str_Befehl += "Monat                        INT NOT NULL,";
                    Str_Befehl += "Bezeichnung                  NVARCHAR(250) NOT NULL,";
                    Str_Befehl += "Grundgehalt                  FLOAT NOT NULL,";
                    Str_Befehl += "Zuschlaege                   FLOAT NOT NULL,";
                    Str_Befehl += "Arbeitgeber                  NVARCHAR(250) NOT NULL,";
                    Str_Befehl += "Anmerkung                    NVARCHAR(250) NOT NULL)";
                    break;
                default:
                    break;
            }
            return Str_Befehl;
        }
        static private bool Tabelle_Gehalt_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool RBool_Return = false;
            try
            {
                cmd.CommandText = SQL_Text_Gehalt(LSQLServer);
                cmd.ExecuteNonQuery();

                RBool_Return = true;
                return RBool_Return;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
        }
        /// <summary>
        /// Returns true when the table already exists or the format is unlisted, and also returns
        /// true after creating it.
        /// </summary>
        static private bool Datenbank_TabellenCheck_Gehalt(SQLDatenbank LSQLServer)
        {
            bool RBool_Return = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case KONST.DatenbankFormat.SQLCompact_4_2:
                    case KONST.DatenbankFormat.SQLCompact_4_3:
                        if (!FIMANDatenbank.TabelleExist("Gehalt", LSQLServer))
                        {
                            RBool_Return = Tabelle_Gehalt_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }
                        break;
                    case KONST.DatenbankFormat.SQLCompact_5:
                        if (!FIMANDatenbank.TabelleExist("Gehalt", LSQLServer))
                        {
                            RBool_Return = Tabelle_Gehalt_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                        break;
                }
                return RBool_Return;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                throw;
            }
        }
        static private bool Tabelle_Gehalt_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool RBool_Return = false;
            try
            {
                cmd.CommandText = SQL_Text_Gehalt(LSQLServer);
                cmd.ExecuteNonQuery();

                RBool_Return = true;
                return RBool_Return;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
        }
        #endregion GuV

        #region FiBu Monatsabschluss
        /// <summary>
        ///   FiBuMonatsabschlussSummen: Summen aus den FiBuMonatsabschluss 
        /// </summary>
        static private string SQL_Text_FiBuMonatsabschlussSummen(SQLDatenbank LSQLServer)
        {
            String Str_Befehl = null;
            Str_Befehl = "CREATE TABLE [FiBuMonatsabschlussSummen] ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case KONST.DatenbankFormat.SQLCompact_4_2:
                case KONST.DatenbankFormat.SQLCompact_4_3:
                // One shared layout serves all formats; any other format returns the bare
                // statement prefix.
                case KONST.DatenbankFormat.SQLCompact_5:
                    Str_Befehl += "(ID                              INT IDENTITY(1,1) PRIMARY KEY Not NULL,";
                    // Buchungsjahr is four characters of text, matching kp_BUCHUNGSJAHR in the
                    // chart of accounts, so rows of the two tables join on the text form of the
                    // year.
                    Str_Befehl += "Buchungsjahr                     NVARCHAR(4) Not NULL,";
                    Str_Befehl += "Monat                            INT Not NULL,";
                    Str_Befehl += "Quartal                          INT Not NULL,";
                    Str_Befehl += "GuV                              INT Not NULL,";
                    Str_Befehl += "Kontenart                        NVARCHAR(40) Not NULL,";
                    Str_Befehl += "Nummer                           NVARCHAR(15) Not NULL,";
                    Str_Befehl += "Kurzzeichen                      NVARCHAR(15) Not NULL,";
                    // Totals and balances are FLOAT, so sums of many postings can pick up small
                    // rounding differences.
                    Str_Befehl += "SummeSoll                        FLOAT Not NULL,";
                    Str_Befehl += "SummeHaben                       FLOAT Not NULL,";
                    Str_Befehl += "SaldoSoll                        FLOAT Not NULL,";
                    Str_Befehl += "SaldoHaben                       FLOAT Not NULL,";
                    Str_Befehl += "Datum                            DATETIME Not NULL,";
                    Str_Befehl += "Timestamp                        TIMESTAMP)";
                    break;
                default:
                    break;
            }
            return Str_Befehl;
        }
        /// <summary>
        /// No existence check is made here; the caller must skip this method when the table is
        /// present.
        /// </summary>
        static private bool Tabelle_FiBuMonatsabschlussSummen_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool RBool_Return = false;
            try
            {
                cmd.CommandText = SQL_Text_FiBuMonatsabschlussSummen(LSQLServer);
                cmd.ExecuteNonQuery();

                RBool_Return = true;
                return RBool_Return;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
        }
        #endregion FiBu Monatsabschluss
    }
}
