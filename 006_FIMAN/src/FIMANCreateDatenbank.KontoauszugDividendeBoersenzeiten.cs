using System;
using System.Data.SqlClient;
using System.Data.SqlServerCe;
using System.Windows.Forms;
using System.Data.SqlTypes;

namespace FIMAN
{
    /// <summary>
    /// Hier befinden sich die Funktionen für eine neue oder eine bestehende Datenbank fuer die neue Segmentierung
    /// der Datenbank
    /// Alle Datenbank-Funktonen, die zum Anlegen, Ändern oder Ueberpruefen gebraucht werden
    /// </summary>
    public partial class FIMANCreateDatenbank
    {

        #region Tabelle_FiBuKONTOAUSZUG
        //!Tabelle FiBuKONTOAUSZUG SQL

        private static string SQL_Text_KONTOAUSZUG(SQLDatenbank LSQLServer)
        {
            // Builds the CREATE TABLE statement for FiBuKONTOAUSZUG. Only the three formats
            // handled in the switch add a column list, so callers must pass one of them.
            string sql = null;
            sql = "CREATE TABLE [FiBuKONTOAUSZUG] ";

            // Both branches hold the same column list. A column added or changed in one must be
            // made in the other too, or the two database kinds end up with different schemas.
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL_2005:
                case DatenbankFormat.SQL_2008:
                    {
                        // The fragments are joined with no spaces or line breaks between them.
                        // Each one must end with a comma, except the last, which closes the column
                        // list with ")".
                        sql = sql + "(koID                            INT IDENTITY(1,1) PRIMARY KEY Not NULL,";
                        // Four characters hold a four-digit booking year as text.
                        sql = sql + "koBuchungsjahr                   NVARCHAR(4) Not NULL,";
                        sql = sql + "koKontonummer                    NVARCHAR(15) Not NULL,";
                        sql = sql + "koART                            NVARCHAR(5) Not NULL,";
                        sql = sql + "koJournalID                      INT Not NULL,";
                        sql = sql + "koBeleg                          NVARCHAR(9) Not NULL,";
                        sql = sql + "koDatum                          DATETIME Not NULL,";
                        sql = sql + "koGegenkonto                     NVARCHAR(15) Not NULL,";
                        sql = sql + "koBetragSEinzelbuchung           FLOAT Not NULL,";
                        sql = sql + "koBetragHEinzelbuchung           FLOAT Not NULL,";
                        sql = sql + "koText1                          NVARCHAR(40) Not NULL,";
                        sql = sql + "koText2                          NVARCHAR(40) Not NULL,";
                        sql = sql + "koText3                          NVARCHAR(40) Not NULL,";
                        sql = sql + "koText4                          NVARCHAR(40) Not NULL,";
                        sql = sql + "koText5                          NVARCHAR(40) Not NULL,";
                        sql = sql + "koText6                          NVARCHAR(40) Not NULL,";
                        sql = sql + "koSPLITTING                      BIT Not NULL,";
                        sql = sql + "koKONTROLLE                      BIT Not NULL,";
                        sql = sql + "koIndex1                         INT Not NULL,";
                        sql = sql + "koIndex2                         INT Not NULL,";
                        sql = sql + "koIndex3                         INT Not NULL,";
                        sql = sql + "koIndex4                         INT Not NULL,";
                        sql = sql + "koIndex5                         INT Not NULL,";
                        // Soll1..8 and Haben1..8 are eight fixed account slots for a double-entry
                        // booking. Each slot pairs with the matching koBetragSoll/koBetragHaben
                        // column below, so keep the names and the counts in step.
                        sql = sql + "koSoll1Doppelbuchung             NVARCHAR(15) Not NULL,";
                        sql = sql + "koSoll2Doppelbuchung             NVARCHAR(15) Not NULL,";
                        sql = sql + "koSoll3Doppelbuchung             NVARCHAR(15) Not NULL,";
                        sql = sql + "koSoll4Doppelbuchung             NVARCHAR(15) Not NULL,";
                        sql = sql + "koSoll5Doppelbuchung             NVARCHAR(15) Not NULL,";
                        sql = sql + "koSoll6Doppelbuchung             NVARCHAR(15) Not NULL,";
                        sql = sql + "koSoll7Doppelbuchung             NVARCHAR(15) Not NULL,";
                        sql = sql + "koSoll8Doppelbuchung             NVARCHAR(15) Not NULL,";
                        sql = sql + "koHaben1Doppelbuchung            NVARCHAR(15) Not NULL,";
                        sql = sql + "koHaben2Doppelbuchung            NVARCHAR(15) Not NULL,";
                        sql = sql + "koHaben3Doppelbuchung            NVARCHAR(15) Not NULL,";
                        sql = sql + "koHaben4Doppelbuchung            NVARCHAR(15) Not NULL,";
                        sql = sql + "koHaben5Doppelbuchung            NVARCHAR(15) Not NULL,";
                        sql = sql + "koHaben6Doppelbuchung            NVARCHAR(15) Not NULL,";
                        sql = sql + "koHaben7Doppelbuchung            NVARCHAR(15) Not NULL,";
                        sql = sql + "koHaben8Doppelbuchung            NVARCHAR(15) Not NULL,";
                        sql = sql + "koBetragSoll1Doppelbuchung       FLOAT Not NULL,";
                        sql = sql + "koBetragSoll2Doppelbuchung       FLOAT Not NULL,";
                        sql = sql + "koBetragSoll3Doppelbuchung       FLOAT Not NULL,";
                        sql = sql + "koBetragSoll4Doppelbuchung       FLOAT Not NULL,";
                        sql = sql + "koBetragSoll5Doppelbuchung       FLOAT Not NULL,";
                        sql = sql + "koBetragSoll6Doppelbuchung       FLOAT Not NULL,";
                        sql = sql + "koBetragSoll7Doppelbuchung       FLOAT Not NULL,";
                        sql = sql + "koBetragSoll8Doppelbuchung       FLOAT Not NULL,";
                        sql = sql + "koBetragHaben1Doppelbuchung      FLOAT Not NULL,";
                        sql = sql + "koBetragHaben2Doppelbuchung      FLOAT Not NULL,";
                        sql = sql + "koBetragHaben3Doppelbuchung      FLOAT Not NULL,";
                        sql = sql + "koBetragHaben4Doppelbuchung      FLOAT Not NULL,";
                        sql = sql + "koBetragHaben5Doppelbuchung      FLOAT Not NULL,";
                        sql = sql + "koBetragHaben6Doppelbuchung      FLOAT Not NULL,";
                        sql = sql + "koBetragHaben7Doppelbuchung      FLOAT Not NULL,";
                        sql = sql + "koBetragHaben8Doppelbuchung      FLOAT Not NULL,";
                        // TIMESTAMP is a row version that the database fills in and updates on
                        // every change, not a date. That is why it has no NOT NULL and takes no
                        // value on insert.
                        sql = sql + "koTimestamp                      TIMESTAMP)";

                        break;
                    }
                case DatenbankFormat.SQLCompact_5:
                    {
                        // This is the same column list as the server branch. The types used here
                        // are ones that SQL Server Compact also accepts.
                        sql = sql + "(koID                            INT IDENTITY(1,1) PRIMARY KEY Not NULL,";
                        sql = sql + "koBuchungsjahr                   NVARCHAR(4) Not NULL,";
                        sql = sql + "koKontonummer                    NVARCHAR(15) Not NULL,";
                        sql = sql + "koART                            NVARCHAR(5) Not NULL,";
                        sql = sql + "koJournalID                      INT Not NULL,";
                        sql = sql + "koBeleg                          NVARCHAR(9) Not NULL,";
                        sql = sql + "koDatum                          DATETIME Not NULL,";
                        sql = sql + "koGegenkonto                     NVARCHAR(15) Not NULL,";
                        sql = sql + "koBetragSEinzelbuchung           FLOAT Not NULL,";
                        sql = sql + "koBetragHEinzelbuchung           FLOAT Not NULL,";
                        sql = sql + "koText1                          NVARCHAR(40) Not NULL,";
                        sql = sql + "koText2                          NVARCHAR(40) Not NULL,";
                        sql = sql + "koText3                          NVARCHAR(40) Not NULL,";
                        sql = sql + "koText4                          NVARCHAR(40) Not NULL,";
                        sql = sql + "koText5                          NVARCHAR(40) Not NULL,";
                        sql = sql + "koText6                          NVARCHAR(40) Not NULL,";
                        sql = sql + "koSPLITTING                      BIT Not NULL,";
                        sql = sql + "koKONTROLLE                      BIT Not NULL,";
                        sql = sql + "koIndex1                         INT Not NULL,";
                        sql = sql + "koIndex2                         INT Not NULL,";
                        sql = sql + "koIndex3                         INT Not NULL,";
                        sql = sql + "koIndex4                         INT Not NULL,";
                        sql = sql + "koIndex5                         INT Not NULL,";
                        sql = sql + "koSoll1Doppelbuchung             NVARCHAR(15) Not NULL,";
                        sql = sql + "koSoll2Doppelbuchung             NVARCHAR(15) Not NULL,";
                        sql = sql + "koSoll3Doppelbuchung             NVARCHAR(15) Not NULL,";
                        sql = sql + "koSoll4Doppelbuchung             NVARCHAR(15) Not NULL,";
                        sql = sql + "koSoll5Doppelbuchung             NVARCHAR(15) Not NULL,";
                        sql = sql + "koSoll6Doppelbuchung             NVARCHAR(15) Not NULL,";
                        sql = sql + "koSoll7Doppelbuchung             NVARCHAR(15) Not NULL,";
                        sql = sql + "koSoll8Doppelbuchung             NVARCHAR(15) Not NULL,";
                        sql = sql + "koHaben1Doppelbuchung            NVARCHAR(15) Not NULL,";
                        sql = sql + "koHaben2Doppelbuchung            NVARCHAR(15) Not NULL,";
                        sql = sql + "koHaben3Doppelbuchung            NVARCHAR(15) Not NULL,";
                        sql = sql + "koHaben4Doppelbuchung            NVARCHAR(15) Not NULL,";
                        sql = sql + "koHaben5Doppelbuchung            NVARCHAR(15) Not NULL,";
                        sql = sql + "koHaben6Doppelbuchung            NVARCHAR(15) Not NULL,";
                        sql = sql + "koHaben7Doppelbuchung            NVARCHAR(15) Not NULL,";
                        sql = sql + "koHaben8Doppelbuchung            NVARCHAR(15) Not NULL,";
                        sql = sql + "koBetragSoll1Doppelbuchung       FLOAT Not NULL,";
                        sql = sql + "koBetragSoll2Doppelbuchung       FLOAT Not NULL,";
                        sql = sql + "koBetragSoll3Doppelbuchung       FLOAT Not NULL,";
                        sql = sql + "koBetragSoll4Doppelbuchung       FLOAT Not NULL,";
                        sql = sql + "koBetragSoll5Doppelbuchung       FLOAT Not NULL,";
                        sql = sql + "koBetragSoll6Doppelbuchung       FLOAT Not NULL,";
                        sql = sql + "koBetragSoll7Doppelbuchung       FLOAT Not NULL,";
                        sql = sql + "koBetragSoll8Doppelbuchung       FLOAT Not NULL,";
                        sql = sql + "koBetragHaben1Doppelbuchung      FLOAT Not NULL,";
                        sql = sql + "koBetragHaben2Doppelbuchung      FLOAT Not NULL,";
                        sql = sql + "koBetragHaben3Doppelbuchung      FLOAT Not NULL,";
                        sql = sql + "koBetragHaben4Doppelbuchung      FLOAT Not NULL,";
                        sql = sql + "koBetragHaben5Doppelbuchung      FLOAT Not NULL,";
                        sql = sql + "koBetragHaben6Doppelbuchung      FLOAT Not NULL,";
                        sql = sql + "koBetragHaben7Doppelbuchung      FLOAT Not NULL,";
                        sql = sql + "koBetragHaben8Doppelbuchung      FLOAT Not NULL,";
                        sql = sql + "koTimestamp                      TIMESTAMP)";
                        break;
                    }
            }
            return sql;
        }

        /// <summary>
        /// Methode legt die Tabelle FiBuKONTOAUSZUG in der gewaehlten SQL-Datenbank an, falls es die Tabelle noch nicht gibt
        /// </summary>
        /// <param name="cmd">Das SQL-Command für die Abfrage der Datenbank</param>
        /// <returns>true = Datenbank upgedatet, false = Datenbank nicht upgeated</returns>
        private static bool Tabelle_FiBuKONTOAUSZUG_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            // Stays false when the table is already there, so true means this call created it.
            bool Ret = false;
            try
            {
                // The existence check is repeated here, so the method can also be called on its
                // own without the outer check.
                if (!FIMANDatenbank.TabelleExist("FiBuKONTOAUSZUG", LSQLServer))
                {
                    cmd.CommandText = SQL_Text_KONTOAUSZUG(LSQLServer);
                    // DDL returns no rows, so ExecuteNonQuery is enough.
                    cmd.ExecuteNonQuery();
                    Ret = true;
                }
            }
            catch (System.Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FiBuKONTOAUSZUG_SQL", exc);
                // The bare throw rethrows the exception with its original stack trace after
                // logging it, so callers still see the failure.
                throw;
            }
            finally
            {
                // Closing happens in finally. The command is opened by the caller, but this method
                // is responsible for closing it, whether the table was created, was already there,
                // or the statement failed.
                FIMANDatenbank.CloseDB(cmd);
            }
            return Ret;
        }

        /// <summary>
        /// Methode prüft, ob es die Tabelle FiBuKONTOAUSZUG in der gewaehlten SQL-Datenbank gibt, falls es die Tabelle noch nicht gibt wird Sie angelegt
        /// </summary>
        /// <returns>true = Update durchlaufen false = kein Update der Datenbank</returns>
        private static bool Datenbank_TabellenCheck_FiBuKONTOAUSZUG(SQLDatenbank LSQLServer)
        {
            // Starts as true, so this method returns true when the table already exists and no
            // creation runs.
            bool Ret = true;
            try
            {
                // The format chooses both the provider and the open call: Datenbank_openSql for
                // the server and Datenbank_openSqlCe for Compact. Passing a command of the wrong
                // kind would not compile, because the create methods are typed per provider.
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL_2005:
                    case DatenbankFormat.SQL_2008:
                        {
                            if (!FIMANDatenbank.TabelleExist("FiBuKONTOAUSZUG", LSQLServer))
                                Ret = Tabelle_FiBuKONTOAUSZUG_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                            break;
                        }
                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("FiBuKONTOAUSZUG", LSQLServer))
                                Ret = Tabelle_FiBuKONTOAUSZUG_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            break;
                        }
                }

            }
            catch (System.Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_FiBuKONTOAUSZUG", exc);
                throw;
            }
            return Ret;
        }

        /// <summary>
        /// Methode legt die Tabelle FiBuKONTOAUSZUG in der gewaehlten SQL-Compact-Datenbank an, falls es die Tabelle noch nicht gibt
        /// </summary>
        /// <param name="cmd">Das SQL-Command für die Abfrage der Datenbank</param>
        /// <returns>true = Datenbank upgedatet, false = Datenbank nicht upgeated</returns>
        private static bool Tabelle_FiBuKONTOAUSZUG_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Ret = false;
            try
            {
                // Checks again after the connection is open. The CloseDB in finally also runs if
                // this check throws.
                if (!FIMANDatenbank.TabelleExist("FiBuKONTOAUSZUG", LSQLServer))
                {
                    cmd.CommandText = SQL_Text_KONTOAUSZUG(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Ret = true;
                }
            }
            catch (System.Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FiBuKONTOAUSZUG_SqlCe", exc);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return Ret;
        }
        #endregion
        //###


        #region Tabelle_AktienVotum

        /// <summary>
        /// Legt die Tabelle AKTIENVOTUM fest
        /// </summary>
        /// <param name="LSQLServer">Die angesprochene Datenbank</param>
        /// <returns></returns>
        private static string SQL_Text_AKTIENVOTUM(SQLDatenbank LSQLServer)
        {
            // Builds the CREATE TABLE statement for AKTIENVOTUM. Unlike the other tables, the name
            // is not in brackets.
            string sql = null;
            sql = "CREATE TABLE AKTIENVOTUM ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL_2005:
                case DatenbankFormat.SQL_2008:
                    {
                        sql = sql + "(ID INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                        // The server branch uses VARCHAR, which stores non-Unicode text.
                        sql = sql + "ISIN                 VARCHAR(30) NOT NULL,";
                        sql = sql + "WKN                  VARCHAR(30) NOT NULL,";
                        sql = sql + "Aktie_ID             INT NOT NULL,";
                        sql = sql + "DB_ID                INT NOT NULL,";
                        sql = sql + "Votum                VARCHAR(255) NOT NULL,";
                        sql = sql + "Institut             VARCHAR(255) NOT NULL,";
                        // NTEXT is accepted by both database kinds and has no length limit, which
                        // suits free-form notes.
                        sql = sql + "Infos                NTEXT NOT NULL,";
                        sql = sql + "DatumStand           DATETIME NOT NULL,";
                        sql = sql + "DatumGueltig         DATETIME NOT NULL)";
                        break;
                    }
                case DatenbankFormat.SQLCompact_5:
                    {
                        sql = sql + "(ID INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                        // SQL Server Compact supports only the Unicode string types, so this
                        // branch uses nVARCHAR where the server branch uses VARCHAR.
                        sql = sql + "ISIN                 nVARCHAR(30) NOT NULL,";
                        sql = sql + "WKN                  nVARCHAR(30) NOT NULL,";
                        sql = sql + "Aktie_ID             INT NOT NULL,";
                        sql = sql + "DB_ID                INT NOT NULL,";
                        sql = sql + "Votum                nVARCHAR(255) NOT NULL,";
                        sql = sql + "Institut             nVARCHAR(255) NOT NULL,";
                        sql = sql + "Infos                NTEXT NOT NULL,";
                        sql = sql + "DatumStand           DATETIME NOT NULL,";
                        sql = sql + "DatumGueltig         DATETIME NOT NULL)";
                        break;
                    }
            }
            return sql;
        }

        #endregion


        #region Dividende
        /// <summary>
        /// Methode prüft, ob es die Tabelle Dividende in der gewaehlten SQL-Datenbank gibt, falls es die Tabelle noch nicht gibt wird Sie angelegt
        /// </summary>
        /// <param name="LSQLServer">Die zu pruefende Datenbank</param>
        /// <returns>true = Update durchlaufen false = kein Update der Datenbank</returns>
        private static bool Datenbank_TabellenCheck_Dividende(SQLDatenbank LSQLServer)
        {
            // Starts as true, so an existing table gives true without any creation step.
            bool Ret = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL_2005:
                    case DatenbankFormat.SQL_2008:
                        {
                            // The existence check happens before a connection is opened.
                            // Tabelle_Dividende_SQL checks again once it is open.
                            if (!FIMANDatenbank.TabelleExist("Dividende", LSQLServer))
                                Ret = Tabelle_Dividende_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                            break;
                        }
                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("Dividende", LSQLServer))
                                Ret = Tabelle_Dividende_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            break;
                        }
                }

            }
            catch (System.Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_Dividende", exc);
                throw;
            }
            return Ret;
        }

        /// <summary>
        /// Methode prüft, ob es die Tabelle Downloadliste in der gewaehlten SQL-Datenbank gibt, falls es die Tabelle noch nicht gibt wird Sie angelegt
        /// </summary>
        /// <param name="LSQLServer">Die zu pruefende Datenbank</param>
        /// <returns>true = Update durchlaufen false = kein Update der Datenbank</returns>
        private static bool Datenbank_TabellenCheck_Downloadliste(SQLDatenbank LSQLServer)
        {
            // Starts as true, so an existing table gives true without any creation step.
            bool Ret = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL_2005:
                    case DatenbankFormat.SQL_2008:
                        {
                            if (!FIMANDatenbank.TabelleExist("Downloadliste", LSQLServer))
                                Ret = Tabelle_Downloadliste_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                            break;
                        }
                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("Downloadliste", LSQLServer))
                                Ret = Tabelle_Downloadliste_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            break;
                        }
                }

            }
            catch (System.Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_Dividende", exc);
                throw;
            }
            return Ret;
        }
        #endregion


        //! Datenbank Boersenzeiten
        #region Boersenzeiten

        /// <summary>
        /// Methode prüft, ob es die Tabelle Boersenzeiten in der gewaehlten SQL-Datenbank gibt, falls es die Tabelle noch nicht gibt wird Sie angelegt
        /// </summary>
        /// <param name="LSQLServer">Die zu pruefende Datenbank</param>
        /// <returns>true = Update durchlaufen false = kein Update der Datenbank</returns>
        private static bool Datenbank_TabellenCheck_Boersenzeiten(SQLDatenbank LSQLServer)
        {
            // Starts as true, so an existing table gives true without any creation step.
            bool Ret = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL_2005:
                    case DatenbankFormat.SQL_2008:
                        {
                            if (!FIMANDatenbank.TabelleExist("Boersenzeiten", LSQLServer))
                                Ret = Tabelle_Boersenzeiten_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                            break;
                        }
                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("Boersenzeiten", LSQLServer))
                                Ret = Tabelle_Boersenzeiten_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            break;
                        }
                }

            }
            catch (System.Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_FavoritenWerte", exc);
                throw;
            }
            return Ret;
        }
        #endregion
        // ###

        //! Datenbank FavoritenWerte
        #region FavoritenWerte

        /// <summary>
        /// Methode prüft, ob es die Tabelle FavoritenWerte in der gewaehlten SQL-Datenbank gibt, falls es die Tabelle noch nicht gibt wird Sie angelegt
        /// </summary>
        /// <param name="LSQLServer">Die zu pruefende Datenbank</param>
        /// <returns>true = Update durchlaufen false = kein Update der Datenbank</returns>
        private static bool Datenbank_TabellenCheck_FavoritenWerte(SQLDatenbank LSQLServer)
        {
            // Starts as true, so an existing table gives true without any creation step.
            bool Ret = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL_2005:
                    case DatenbankFormat.SQL_2008:
                        {
                            if (!FIMANDatenbank.TabelleExist("FavoritenWerte", LSQLServer))
                                Ret = Tabelle_FavoritenWerte_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                            break;
                        }
                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("FavoritenWerte", LSQLServer))
                                Ret = Tabelle_FavoritenWerte_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            break;
                        }
                }

            }
            catch (System.Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_FavoritenWerte", exc);
                throw;
            }
            return Ret;
        }
        #endregion
        // ###

        /// <summary>
        /// Legt die Tabelle Dividende fest
        /// </summary>
        /// <param name="LSQLServer">Die zu pruefende Datenbank</param>
        /// <returns></returns>
        private static string SQL_Text_Dividende(SQLDatenbank LSQLServer)
        {
            // Builds the CREATE TABLE statement for Dividende. One text serves all three formats,
            // so only types that both providers accept (nVARCHAR, INT, DATETIME, FLOAT) may appear
            // in it.
            string sql = null;
            sql = "CREATE TABLE [Dividende] ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL_2005:
                case DatenbankFormat.SQL_2008:
                // Any format not listed here leaves the statement without a column list.
                case DatenbankFormat.SQLCompact_5:
                    {
                        sql = sql + "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                        sql = sql + "AktienFirma          nVARCHAR(250) NOT NULL,";
                        sql = sql + "Info                 nVARCHAR(250) NOT NULL,";
                        sql = sql + "Provider             nVARCHAR(250) NOT NULL,";
                        sql = sql + "Jahr                 INT NOT NULL,";
                        sql = sql + "Monat                INT NOT NULL,";
                        sql = sql + "ISIN                 nVARCHAR(250) NOT NULL,";
                        sql = sql + "WKN                  nVARCHAR(250) NOT NULL,";
                        sql = sql + "Ticker               nVARCHAR(255) NOT NULL,";
                        sql = sql + "Datum                DATETIME NOT NULL,";
                        sql = sql + "DatumEintrag         DATETIME NOT NULL,";
                        sql = sql + "Dividende            FLOAT NOT NULL,";
                        // Three characters fit a three-letter currency code such as EUR.
                        sql = sql + "Waehrung             nVARCHAR(3) NOT NULL,";
                        sql = sql + "UID                  nVARCHAR(250) NOT NULL,";
                        sql = sql + "Link                 nVARCHAR(255) NOT NULL)";
                        break;
                    }
            }
            return sql;
        }

        /// <summary>
        /// Legt die Tabelle Downloadliste fest
        /// </summary>
        /// <param name="LSQLServer">Die zu pruefende Datenbank</param>
        /// <returns></returns>
        private static string SQL_Text_Downloadliste(SQLDatenbank LSQLServer)
        {
            // Builds the CREATE TABLE statement for Downloadliste. It uses the same shared text
            // for all formats as Dividende.
            string sql = null;
            sql = "CREATE TABLE [Downloadliste] ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL_2005:
                case DatenbankFormat.SQL_2008:
                case DatenbankFormat.SQLCompact_5:
                    {
                        sql = sql + "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                        sql = sql + "BEZEICHNUNG          nVARCHAR(255) NOT NULL,";
                        sql = sql + "DirektLink           nVARCHAR(255) NOT NULL,";
                        // The curl fields are nTEXT instead of nVARCHAR(255) so they can hold
                        // commands longer than 255 characters.
                        sql = sql + "CurlLink             nTEXT NOT NULL,";
                        sql = sql + "CurlFileLink         nTEXT NOT NULL,";
                        sql = sql + "PFAD                 nVARCHAR(255) NOT NULL,";
                        // Five characters fit a time written as HH:mm, for example "09:30".
                        sql = sql + "ZEIT_VON             nVARCHAR(5) NOT NULL,";
                        sql = sql + "ZEIT_BIS             nVARCHAR(5) NOT NULL,";
                        sql = sql + "LETZTES_UPDATE       DATETIME NOT NULL,";
                        sql = sql + "DATEI_FORMAT         nVARCHAR(5) NOT NULL,";
                        sql = sql + "DATUMS_FORMAT        INT NOT NULL,";
                        sql = sql + "DatumsSpalte         INT NOT NULL,";
                        sql = sql + "QuelleArt            INT NOT NULL,";
                        // There is one INT column for each weekday, from Monday (MO) to Sunday
                        // (SO).
                        sql = sql + "TAG_MO               INT NOT NULL,";
                        sql = sql + "TAG_DI               INT NOT NULL,";
                        sql = sql + "TAG_MI               INT NOT NULL,";
                        sql = sql + "TAG_DO               INT NOT NULL,";
                        sql = sql + "TAG_FR               INT NOT NULL,";
                        sql = sql + "TAG_SA               INT NOT NULL,";
                        sql = sql + "TAG_SO               INT NOT NULL,";
                        sql = sql + "DATUMSETZEN          INT NOT NULL,";
                        sql = sql + "HTTPPost             INT NOT NULL)";
                        break;
                    }
            }
            return sql;
        }


        /// <summary>
        /// Legt die Tabelle Boersenzeiten fest
        /// </summary>
        /// <param name="LSQLServer">Die zu pruefende Datenbank</param>
        /// <returns></returns>
        private static string SQL_Text_Boersenzeiten(SQLDatenbank LSQLServer)
        {
            // Builds the CREATE TABLE statement for Boersenzeiten, shared by all formats.
            string sql = null;
            sql = "CREATE TABLE [Boersenzeiten] ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL_2005:
                case DatenbankFormat.SQL_2008:
                case DatenbankFormat.SQLCompact_5:
                    {
                        sql = sql + "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                        sql = sql + "Name                 nVARCHAR(250) NOT NULL,";
                        // Opening and closing times are stored as five-character text in HH:mm
                        // form, for example "17:30", not as time values.
                        sql = sql + "Oeffnung             nVARCHAR(5) NOT NULL,";
                        sql = sql + "Schliessung          nVARCHAR(5) NOT NULL,";
                        sql = sql + "Verzoegerung         INT NOT NULL,";
                        sql = sql + "Link                 nVARCHAR(255) NOT NULL)";
                        break;
                    }
            }
            return sql;
        }


        /// <summary>
        /// Legt die Tabelle FavoritenWerte fest
        /// </summary>
        /// <param name="LSQLServer">Die zu pruefende Datenbank</param>
        /// <returns></returns>
        private static string SQL_Text_FavoritenWerte(SQLDatenbank LSQLServer)
        {
            // Builds the CREATE TABLE statement for FavoritenWerte, shared by all formats.
            string sql = null;
            sql = "CREATE TABLE [FavoritenWerte] ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL_2005:
                case DatenbankFormat.SQL_2008:
                case DatenbankFormat.SQLCompact_5:
                    {
                        sql = sql + "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                        sql = sql + "NR_AKTIE             INT NOT NULL,";
                        sql = sql + "AKTIENART            INT NOT NULL,";
                        sql = sql + "AKTIENNAME           nVARCHAR(40) NOT NULL,";
                        sql = sql + "DATUM                DATETIME NOT NULL,";
                        sql = sql + "DATUM_ALT            DATETIME NOT NULL,";
                        sql = sql + "ISIN                 nVARCHAR(250) NOT NULL,";
                        sql = sql + "IntradayConsorsbank  nVARCHAR(255) NOT NULL,";
                        sql = sql + "IntradayYahoo        nVARCHAR(255) NOT NULL,";
                        sql = sql + "KURSCLOSE            FLOAT NOT NULL,";
                        sql = sql + "KURSOPEN             FLOAT NOT NULL,";
                        sql = sql + "KURS_ALT             FLOAT NOT NULL,";
                        sql = sql + "SPLITTINGFAKTOR      FLOAT NOT NULL,";
                        sql = sql + "TICKER               nVARCHAR(255) NOT NULL,";
                        sql = sql + "UMSATZ               FLOAT NOT NULL,";
                        sql = sql + "WAEHRUNG             nVARCHAR(3) NOT NULL,";
                        sql = sql + "WKN                  nVARCHAR(250) NOT NULL,";
                        sql = sql + "X                    INT NOT NULL,";
                        sql = sql + "Y                    INT NOT NULL)";
                        break;
                    }
            }
            return sql;
        }

        /// <summary>
        /// Fuegt die Tabelle Dividende in die SQL-Datenbank ein
        /// </summary>
        /// <param name="LSQLServer">Die zu pruefende Datenbank</param>
        /// <returns></returns>
        private static bool Tabelle_Dividende_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Ret = false;
            // Here the existence check sits outside the try. When the table already exists, the
            // try/finally and its CloseDB are skipped.
            if (!FIMANDatenbank.TabelleExist("Dividende", LSQLServer))
            {
                try
                {
                    cmd.CommandText = SQL_Text_Dividende(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Ret = true;
                }
                catch (System.Exception exc)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Dividende_SQL", exc);
                    throw;
                }
                finally
                {
                    // Closes the command that the caller opened, also when ExecuteNonQuery throws.
                    FIMANDatenbank.CloseDB(cmd);
                }
            }
            return Ret;
        }

        /// <summary>
        /// Fuegt die Tabelle Downloadliste in die SQL-Datenbank ein
        /// </summary>
        /// <param name="cmd">Das SQL-Command für die Abfrage der Datenbank</param>
        /// <param name="LSQLServer">Die zu pruefende Datenbank</param>
        /// <returns></returns>
        private static bool Tabelle_Downloadliste_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Ret = false;
            // Here the existence check sits outside the try. When the table already exists, the
            // try/finally and its CloseDB are skipped.
            if (!FIMANDatenbank.TabelleExist("Downloadliste", LSQLServer))
            {
                try
                {
                    cmd.CommandText = SQL_Text_Downloadliste(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Ret = true;
                }
                catch (System.Exception exc)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Downloadliste_SQL", exc);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd);
                }
            }
            return Ret;
        }

        /// <summary>
        /// Fuegt die Tabelle Dividende in die SQL-Datenbank ein
        /// </summary>
        /// <param name="cmd">Das SQL-Command für die Abfrage der Datenbank</param>
        /// <param name="LSQLServer">Die zu pruefende Datenbank</param>
        /// <returns></returns>
        private static bool Tabelle_Dividende_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Ret = false;
            // Here the existence check sits outside the try. When the table already exists, the
            // try/finally and its CloseDB are skipped.
            if (!FIMANDatenbank.TabelleExist("Dividende", LSQLServer))
            {
                try
                {
                    cmd.CommandText = SQL_Text_Dividende(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Ret = true;
                }
                catch (System.Exception exc)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Dividende_SqlCe", exc);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd);
                }
            }
            return Ret;
        }


        /// <summary>
        /// Fuegt die Tabelle Downloadliste in die SQL-Compact-Datenbank ein
        /// </summary>
        /// <param name="cmd">Das SQL-Command für die Abfrage der Datenbank</param>
        /// <param name="LSQLServer">Die zu pruefende Datenbank</param>
        /// <returns></returns>
        private static bool Tabelle_Downloadliste_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Ret = false;
            if (!FIMANDatenbank.TabelleExist("Downloadliste", LSQLServer))
            {
                try
                {
                    cmd.CommandText = SQL_Text_Downloadliste(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Ret = true;
                }
                catch (System.Exception exc)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Downloadliste_SqlCe", exc);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd);
                }
            }
            return Ret;
        }

        /// <summary>
        /// Fuegt die Tabelle Boersenzeiten in die SQL-Datenbank ein
        /// </summary>
        /// <param name="cmd">Das SQL-Command für die Abfrage der Datenbank</param>
        /// <param name="LSQLServer">Die zu pruefende Datenbank</param>
        /// <returns></returns>
        private static bool Tabelle_Boersenzeiten_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Ret = false;
            // Here the existence check sits outside the try. When the table already exists, the
            // try/finally and its CloseDB are skipped.
            if (!FIMANDatenbank.TabelleExist("Boersenzeiten", LSQLServer))
            {
                try
                {
                    cmd.CommandText = SQL_Text_Boersenzeiten(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Ret = true;
                }
                catch (System.Exception exc)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Boersenzeiten_SQL", exc);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd);
                }
            }
            return Ret;
        }

        /// <summary>
        /// Fuegt die Tabelle Boersenzeiten in die SQL-Compact-Datenbank ein
        /// </summary>
        /// <param name="cmd">Das SQL-Command für die Abfrage der Datenbank</param>
        /// <param name="LSQLServer">Die zu pruefende Datenbank</param>
        /// <returns></returns>
        private static bool Tabelle_Boersenzeiten_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Ret = false;
            if (!FIMANDatenbank.TabelleExist("Boersenzeiten", LSQLServer))
            {
                try
                {
                    cmd.CommandText = SQL_Text_Boersenzeiten(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Ret = true;
                }
                catch (System.Exception exc)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Boersenzeiten_SqlCe", exc);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd);
                }
            }
            return Ret;
        }


        /// <summary>
        /// Fuegt die Tabelle FavoritenWerte in die SQL-Datenbank ein
        /// </summary>
        /// <param name="cmd">Das SQL-Command für die Abfrage der Datenbank</param>
        /// <param name="LSQLServer">Die zu pruefende Datenbank</param>
        /// <returns></returns>
        private static bool Tabelle_FavoritenWerte_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Ret = false;
            // Here the existence check sits outside the try. When the table already exists, the
            // try/finally and its CloseDB are skipped.
            if (!FIMANDatenbank.TabelleExist("FavoritenWerte", LSQLServer))
            {
                try
                {
                    cmd.CommandText = SQL_Text_FavoritenWerte(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Ret = true;
                }
                catch (System.Exception exc)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FavoritenWerte_SQL", exc);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd);
                }
            }
            return Ret;
        }

        /// <summary>
        /// Fuegt die Tabelle FavoritenWerte in die SQL-Compact-Datenbank ein
        /// </summary>
        /// <param name="cmd">Das SQL-Command für die Abfrage der Datenbank</param>
        /// <param name="LSQLServer">Die zu pruefende Datenbank</param>
        /// <returns></returns>
        private static bool Tabelle_FavoritenWerte_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Ret = false;
            if (!FIMANDatenbank.TabelleExist("FavoritenWerte", LSQLServer))
            {
                try
                {
                    cmd.CommandText = SQL_Text_FavoritenWerte(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Ret = true;
                }
                catch (System.Exception exc)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FavoritenWerte_SqlCe", exc);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd);
                }
            }
            return Ret;
        }


        #region Tabelle_BLZImport
        /// <summary>
        /// Methode prüft, ob es die Tabelle BLZImport in der gewaehlten SQL-Datenbank gibt, falls es die Tabelle noch nicht gibt wird Sie angelegt
        /// </summary>
        /// <param name="LSQLServer">Die zu pruefende Datenbank</param>
        /// <returns>true = Update durchlaufen false = kein Update der Datenbank</returns>
        private static bool Datenbank_TabellenCheck_BLZImport(SQLDatenbank LSQLServer)
        {
            // Starts as true, so an existing table gives true without any creation step.
            bool Ret = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL_2005:
                    case DatenbankFormat.SQL_2008:
                        {
                            if (!FIMANDatenbank.TabelleExist("BLZImport", LSQLServer))
                                Ret = Tabelle_BLZImport_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                            break;
                        }
                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("BLZImport", LSQLServer))
                                Ret = Tabelle_BLZImport_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            break;
                        }
                }

            }
            catch (System.Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_BLZImport", exc);
                throw;
            }
            return Ret;
        }


        /// <summary>
        /// Methode legt die Tabelle BLZImport in der gewaehlten SQL-Compact-Datenbank an, falls es die Tabelle noch nicht gibt
        /// </summary>
        /// <param name="cmd">Das SQL-Command für die Abfrage der Datenbank</param>
        /// <returns>true = Datenbank upgedatet, false = Datenbank nicht upgeated</returns>
        private static bool Tabelle_BLZImport_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Ret = false;
            try
            {
                // This check is inside the try, so the finally closes the command on every path,
                // including when the table already exists.
                if (!FIMANDatenbank.TabelleExist("BLZImport", LSQLServer))
                {
                    cmd.CommandText = SQL_Text_BLZImport(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Ret = true;
                }
            }
            catch (System.Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_BLZImport_SqlCe", exc);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return Ret;
        }
        #endregion

    }
}
