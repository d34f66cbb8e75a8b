using System;
using System.Windows.Forms;

namespace FIMAN
{
    public partial class FIMANCreateDatenbank
    {
        /// <summary>
        /// Builds the CREATE TABLE text for [Kontenvergleich]. SQL Server, MYSQL_5 and SQL Server
        /// Compact all get the same column list here. The switch has no default, so for any other
        /// format the text ends right after the table name and carries no column list.
        /// </summary>
        private static string SQL_Text_Kontenvergleich(SQLDatenbank LSQLServer)
        {
            // Result is assigned on every path before it is read. A format outside the switch
            // still returns the bare "CREATE TABLE [Kontenvergleich] " prefix.
            string Result;

            Result = "CREATE TABLE [Kontenvergleich] ";
            // MYSQL_5 shares the SQL Server branch, so it receives T-SQL syntax such as
            // IDENTITY(1,1) and square-bracket quoting.
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLExpress_2016:
                case DatenbankFormat.MYSQL_5:
                    // NR is the identity key, so the server assigns it starting at 1 and stepping
                    // by 1. Inserts must not supply it.
                    Result = Result + "(NR                        INT IDENTITY(1,1) PRIMARY KEY NOT NULL," + Environment.NewLine;
                    Result = Result + "Name                       NVARCHAR(250) NOT NULL)";
                    break;
                case DatenbankFormat.SQLCompact_5:
                    Result = Result + "(NR                        INT IDENTITY(1,1) PRIMARY KEY NOT NULL," + Environment.NewLine;
                    Result = Result + "Name                       NVARCHAR(250) NOT NULL)";
                    break;
            }

            return Result;
        }

        /// <summary>
        /// Builds the CREATE TABLE text for [VorbuchenKI]. Every column is NOT NULL, so every
        /// insert has to supply all six values besides NR. Both branches produce identical text.
        /// </summary>
        private static string SQL_Text_VorbuchenKI(SQLDatenbank LSQLServer)
        {
            string Result;

            // The table name is in square brackets, which both SQL Server and SQL Server Compact
            // accept as identifier quoting.
            Result = "CREATE TABLE [VorbuchenKI] ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLExpress_2016:
                case DatenbankFormat.MYSQL_5:
                    Result = Result + "(NR                        INT IDENTITY(1,1) PRIMARY KEY NOT NULL," + Environment.NewLine;
                    Result = Result + "Vorbuchen                  NVARCHAR(250) NOT NULL," + Environment.NewLine;
                    Result = Result + "VorbuchenNR                INT NOT NULL," + Environment.NewLine;
                    Result = Result + "TagMonat                   INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Befehl                     NVARCHAR(250) NOT NULL," + Environment.NewLine;
                    Result = Result + "Pruefungsdatum             DATETIME NOT NULL," + Environment.NewLine;
                    Result = Result + "DatumLetzteBuchung         DATETIME NOT NULL)";
                    break;
                case DatenbankFormat.SQLCompact_5:
                    Result = Result + "(NR                        INT IDENTITY(1,1) PRIMARY KEY NOT NULL," + Environment.NewLine;
                    Result = Result + "Vorbuchen                  NVARCHAR(250) NOT NULL," + Environment.NewLine;
                    Result = Result + "VorbuchenNR                INT NOT NULL," + Environment.NewLine;
                    Result = Result + "TagMonat                   INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Befehl                     NVARCHAR(250) NOT NULL," + Environment.NewLine;
                    Result = Result + "Pruefungsdatum             DATETIME NOT NULL," + Environment.NewLine;
                    Result = Result + "DatumLetzteBuchung         DATETIME NOT NULL)";
                    break;
            }

            return Result;
        }

        /// <summary>
        /// Builds the CREATE TABLE text for [AktienKI]. The three Zeitraum columns pair with the
        /// three Befehl columns by their number suffix. Both branches produce identical text.
        /// </summary>
        private static string SQL_Text_AktienKI(SQLDatenbank LSQLServer)
        {

            string Result;

            Result = "CREATE TABLE [AktienKI] ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLExpress_2016:
                case DatenbankFormat.MYSQL_5:
                    Result = Result + "(NR                        INT IDENTITY(1,1) PRIMARY KEY NOT NULL," + Environment.NewLine;
                    Result = Result + "Gesellschaft               NVARCHAR(250) NOT NULL," + Environment.NewLine;
                    Result = Result + "AktieNR                    INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Pruefungsdatum             DATETIME NOT NULL," + Environment.NewLine;
                    // The two price-swing columns are FLOAT, an approximate type, so comparisons
                    // on stored values may not match exactly.
                    Result = Result + "KursschwankungMinus        FLOAT NOT NULL," + Environment.NewLine;
                    Result = Result + "KursschwankungPlus         FLOAT NOT NULL," + Environment.NewLine;
                    Result = Result + "Zeitraum1                  INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Zeitraum2                  INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Zeitraum3                  INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Befehl1                    NVARCHAR(250) NOT NULL," + Environment.NewLine;
                    Result = Result + "Befehl2                    NVARCHAR(250) NOT NULL," + Environment.NewLine;
                    Result = Result + "Befehl3                    NVARCHAR(250) NOT NULL)";
                    break;
                case DatenbankFormat.SQLCompact_5:
                    Result = Result + "(NR                        INT IDENTITY(1,1) PRIMARY KEY NOT NULL," + Environment.NewLine;
                    Result = Result + "Gesellschaft               NVARCHAR(250) NOT NULL," + Environment.NewLine;
                    Result = Result + "AktieNR                    INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Pruefungsdatum             DATETIME NOT NULL," + Environment.NewLine;
                    Result = Result + "KursschwankungMinus        FLOAT NOT NULL," + Environment.NewLine;
                    Result = Result + "KursschwankungPlus         FLOAT NOT NULL," + Environment.NewLine;
                    Result = Result + "Zeitraum1                  INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Zeitraum2                  INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Zeitraum3                  INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Befehl1                    NVARCHAR(250) NOT NULL," + Environment.NewLine;
                    Result = Result + "Befehl2                    NVARCHAR(250) NOT NULL," + Environment.NewLine;
                    Result = Result + "Befehl3                    NVARCHAR(250) NOT NULL)";
                    break;
            }
            return Result;
        }

        /// <summary>
        /// Builds the CREATE TABLE text for [KIAktivitaeten]. Infotext allows up to 2500
        /// characters, ten times the 250 used for the other text columns in this file. Longer
        /// strings fail the insert instead of being cut.
        /// </summary>
        private static string SQL_Text_KIAktivitaeten(SQLDatenbank LSQLServer)
        {
            string Result;

            // With no default case in the switch, an unknown format returns only this prefix.
            Result = "CREATE TABLE [KIAktivitaeten] ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLExpress_2016:
                case DatenbankFormat.MYSQL_5:
                    Result = Result + "(NR                        INT IDENTITY(1,1) PRIMARY KEY NOT NULL," + Environment.NewLine;
                    Result = Result + "Objekt                     NVARCHAR(250) NOT NULL," + Environment.NewLine;
                    Result = Result + "AktieNR                    INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Entwicklung                INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Aktivitaet                 INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Pruefungsdatum             DATETIME NOT NULL," + Environment.NewLine;
                    Result = Result + "Status                     INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Infotext                   NVARCHAR(2500) NOT NULL)";
                    break;
                case DatenbankFormat.SQLCompact_5:
                    Result = Result + "(NR                        INT IDENTITY(1,1) PRIMARY KEY NOT NULL," + Environment.NewLine;
                    Result = Result + "Objekt                     NVARCHAR(250) NOT NULL," + Environment.NewLine;
                    Result = Result + "AktieNR                    INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Entwicklung                INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Aktivitaet                 INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Pruefungsdatum             DATETIME NOT NULL," + Environment.NewLine;
                    Result = Result + "Status                     INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Infotext                   NVARCHAR(2500) NOT NULL)";
                    break;
            }

            return Result;
        }

        /// <summary>
        /// Builds the CREATE TABLE text for [Rentensimulation]. Both branches produce identical
        /// text.
        /// </summary>
        private static string SQL_Text_Rentensimulation(SQLDatenbank LSQLServer)
        {
            string Result;

            Result = "CREATE TABLE [Rentensimulation] ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLExpress_2016:
                case DatenbankFormat.MYSQL_5:
                    Result = Result + "(NR                        INT IDENTITY(1,1) PRIMARY KEY NOT NULL," + Environment.NewLine;
                    Result = Result + "Bezeichnung                NVARCHAR(250) NOT NULL," + Environment.NewLine;
                    Result = Result + "Entgeltpunkte              FLOAT NOT NULL," + Environment.NewLine;
                    // Jahr is text of at most four characters, not a number. Sorting and comparing
                    // it follow string rules, so "999" sorts after "2000".
                    Result = Result + "Jahr                       NVARCHAR(4) NOT NULL," + Environment.NewLine;
                    Result = Result + "Datum                      DATETIME NOT NULL," + Environment.NewLine;
                    // Rentenfaktor, Zugangsfaktor, Rentenwert and Rentenuebersicht are INT, so any
                    // fractional part is lost when a value is stored.
                    Result = Result + "Rentenfaktor               INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Zugangsfaktor              INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Rentenwert                 INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Rentenuebersicht           INT NOT NULL)";
                    break;
                case DatenbankFormat.SQLCompact_5:
                    Result = Result + "(NR                        INT IDENTITY(1,1) PRIMARY KEY NOT NULL," + Environment.NewLine;
                    Result = Result + "Bezeichnung                NVARCHAR(250) NOT NULL," + Environment.NewLine;
                    Result = Result + "Entgeltpunkte              FLOAT NOT NULL," + Environment.NewLine;
                    Result = Result + "Jahr                       NVARCHAR(4) NOT NULL," + Environment.NewLine;
                    Result = Result + "Datum                      DATETIME NOT NULL," + Environment.NewLine;
                    Result = Result + "Rentenfaktor               INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Zugangsfaktor              INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Rentenwert                 INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Rentenuebersicht           INT NOT NULL)";
                    break;
            }

            return Result;
        }

        /// <summary>
        /// Builds the CREATE TABLE text for [RenteVertrag]. Beginn, Ablauf and Stand are all
        /// required DATETIME values. Both branches produce identical text.
        /// </summary>
        private static string SQL_Text_RenteVertrag(SQLDatenbank LSQLServer)
        {
            string Result;

            Result = "CREATE TABLE [RenteVertrag] ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLExpress_2016:
                case DatenbankFormat.MYSQL_5:
                    Result = Result + "(NR                        INT IDENTITY(1,1) PRIMARY KEY NOT NULL," + Environment.NewLine;
                    Result = Result + "Bezeichnung                NVARCHAR(250) NOT NULL," + Environment.NewLine;
                    Result = Result + "Gesellschaft               NVARCHAR(250) NOT NULL," + Environment.NewLine;
                    Result = Result + "Beginn                     DATETIME NOT NULL," + Environment.NewLine;
                    Result = Result + "Ablauf                     DATETIME NOT NULL," + Environment.NewLine;
                    Result = Result + "Stand                      DATETIME NOT NULL," + Environment.NewLine;
                    Result = Result + "Kategorie                  INT NOT NULL," + Environment.NewLine;
                    // Guthaben and mtlBeitrag are FLOAT, so amounts are stored as approximate
                    // binary values rather than exact decimals.
                    Result = Result + "Guthaben                   FLOAT NOT NULL," + Environment.NewLine;
                    Result = Result + "mtlBeitrag                 FLOAT NOT NULL)";
                    break;
                case DatenbankFormat.SQLCompact_5:
                    Result = Result + "(NR                        INT IDENTITY(1,1) PRIMARY KEY NOT NULL," + Environment.NewLine;
                    Result = Result + "Bezeichnung                NVARCHAR(250) NOT NULL," + Environment.NewLine;
                    Result = Result + "Gesellschaft               NVARCHAR(250) NOT NULL," + Environment.NewLine;
                    Result = Result + "Beginn                     DATETIME NOT NULL," + Environment.NewLine;
                    Result = Result + "Ablauf                     DATETIME NOT NULL," + Environment.NewLine;
                    Result = Result + "Stand                      DATETIME NOT NULL," + Environment.NewLine;
                    Result = Result + "Kategorie                  INT NOT NULL," + Environment.NewLine;
                    Result = Result + "Guthaben                   FLOAT NOT NULL," + Environment.NewLine;
                    Result = Result + "mtlBeitrag                 FLOAT NOT NULL)";
                    break;
            }

            return Result;
        }

        /// <summary>
        /// Runs the statement from SQL_Text_KontenvergleichZuweisung on the caller's Compact
        /// command. There is no existence check and no CloseDB here, so the caller decides whether
        /// the table is missing and owns the command afterwards. On failure the error is logged and
        /// rethrown, so false is never returned.
        /// </summary>
        private static bool Tabelle_KontenvergleichZuweisung_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Result = false;

            try
            {
                // Replaces whatever CommandText the command held before, which lets one command
                // run several create statements in a row.
                cmd.CommandText = SQL_Text_KontenvergleichZuweisung(LSQLServer);
                cmd.ExecuteNonQuery();
                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_KontenvergleichZuweisung_SqlCe", ex);
                // A bare throw keeps the original stack trace for callers above.
                throw;
            }
            return Result;
        }

        /// <summary>
        /// Creates [Kontenvergleich] on the given Compact command. Running it when the table
        /// already exists makes ExecuteNonQuery throw, and that error is logged and rethrown. The
        /// command is left open for the caller.
        /// </summary>
        private static bool Tabelle_Kontenvergleich_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Result = false;

            try
            {
                cmd.CommandText = SQL_Text_Kontenvergleich(LSQLServer);
                cmd.ExecuteNonQuery();
                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Kontenvergleich_SqlCe", ex);
                throw;
            }
            return Result;
        }

        /// <summary>
        /// Creates [VorbuchenKI]. It has the same contract as the other bare Tabelle_*_SqlCe
        /// methods: the caller checks existence, closes the command, and handles the rethrown
        /// error.
        /// </summary>
        private static bool Tabelle_VorbuchenKI_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Result = false;

            try
            {
                cmd.CommandText = SQL_Text_VorbuchenKI(LSQLServer);
                cmd.ExecuteNonQuery();
                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_VorbuchenKI_SqlCe", ex);
                throw;
            }
            return Result;
        }

        /// <summary>
        /// Creates [AktienKI]. The caller checks existence and closes the command afterwards.
        /// </summary>
        private static bool Tabelle_AktienKI_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Result = false;

            try
            {
                cmd.CommandText = SQL_Text_AktienKI(LSQLServer);
                cmd.ExecuteNonQuery();
                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AktienKI_SqlCe", ex);
                throw;
            }
            return Result;
        }

        /// <summary>
        /// Creates [KIAktivitaeten]. The caller checks existence and closes the command afterwards.
        /// </summary>
        private static bool Tabelle_KIAktivitaeten_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Result = false;

            try
            {
                cmd.CommandText = SQL_Text_KIAktivitaeten(LSQLServer);
                cmd.ExecuteNonQuery();
                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_KIAktivitaeten_SqlCe", ex);
                throw;
            }
            return Result;
        }

        /// <summary>
        /// Creates [Rentensimulation]. The caller checks existence and closes the command
        /// afterwards.
        /// </summary>
        private static bool Tabelle_Rentensimulation_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Result = false;

            try
            {
                cmd.CommandText = SQL_Text_Rentensimulation(LSQLServer);
                cmd.ExecuteNonQuery();
                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Rentensimulation_SqlCe", ex);
                throw;
            }
            return Result;
        }

        /// <summary>
        /// Creates [RenteVertrag]. The caller checks existence and closes the command afterwards.
        /// </summary>
        private static bool Tabelle_RenteVertrag_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Result = false;

            try
            {
                cmd.CommandText = SQL_Text_RenteVertrag(LSQLServer);
                cmd.ExecuteNonQuery();
                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_RenteVertrag_SqlCe", ex);
                throw;
            }
            return Result;
        }

        /// <summary>
        /// Creates AKTIENVOTUM on a Compact command only if it is missing. It returns false when
        /// the table already exists and true when it was created. CloseDB runs only on the creating
        /// branch, so when the table exists the command is handed back untouched.
        /// </summary>
        private static bool Tabelle_AKTIENVOTUM_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Result = false;

            // The existence check goes through LSQLServer rather than through cmd, so it may use
            // its own connection.
            if (!FIMANDatenbank.TabelleExist("AKTIENVOTUM", LSQLServer))
            {
                try
                {
                    cmd.CommandText = SQL_Text_AKTIENVOTUM(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Result = true;
                }
                catch (Exception ex)
                {

                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIENVOTUM_SqlCe", ex);
                    throw;
                }
                finally
                {
                    // The finally block closes the command even when the create fails, so the
                    // caller must not reuse cmd after a creation attempt.
                    FIMANDatenbank.CloseDB(cmd);
                }
            }
            return Result;
        }

        /// <summary>
        /// Ensures HBCIAuszug exists for the configured format. It returns true when the table was
        /// already there or the format matches no case. Otherwise it returns whatever the create
        /// helper reports.
        /// </summary>
        private static bool Datenbank_TabellenCheck_HBCIAuszug(SQLDatenbank LSQLServer)
        {
            // Starts at true so that "nothing to do" counts as success.
            bool Result = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLExpress_2016:
                    case DatenbankFormat.MYSQL_5:
                        if (!FIMANDatenbank.TabelleExist("HBCIAuszug", LSQLServer))
                        {
                            // The name is passed with its brackets already added, so the helper
                            // receives "[HBCIAuszug]" ready for SQL text. A fresh command is
                            // opened for each call.
                            Result = (Tabelle_HBCIAuszug_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer, "[" + "HBCIAuszug" + "]"));
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        if (!FIMANDatenbank.TabelleExist("HBCIAuszug", LSQLServer))
                        {
                            // The Compact path opens its command with Datenbank_openSqlCe. The
                            // existence check uses the same table name without brackets.
                            Result = (Tabelle_HBCIAuszug_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer, "[" + "HBCIAuszug" + "]"));
                        }
                        break;
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_HBCIAuszug", ex);
                throw;
            }
            return Result;
        }

        /// <summary>
        /// Ensures DauerUeberweisung exists. It reuses the generic Ueberweisung table helpers with
        /// the bracketed name "[DauerUeberweisung]", so both tables get the layout those helpers
        /// build. It returns true when nothing had to be created.
        /// </summary>
        private static bool Datenbank_TabellenCheck_DauerUeberweisung(SQLDatenbank LSQLServer)
        {
            bool Result = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLExpress_2016:
                    case DatenbankFormat.MYSQL_5:
                        if (!FIMANDatenbank.TabelleExist("DauerUeberweisung", LSQLServer))
                        {
                            // Only the table name differs from other uses of
                            // Tabelle_Ueberweisung_SQL, so the layout is shared.
                            Result = (Tabelle_Ueberweisung_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer, "[" + "DauerUeberweisung" + "]"));
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        if (!FIMANDatenbank.TabelleExist("DauerUeberweisung", LSQLServer))
                        {
                            Result = (Tabelle_Ueberweisung_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer, "[" + "DauerUeberweisung" + "]"));
                        }
                        break;
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_DauerUeberweisung", ex);
                throw;
            }
            return Result;
        }

        /// <summary>
        /// This is the SQL Server counterpart of Tabelle_AKTIENVOTUM_SqlCe, with the same return
        /// rule: false when the table already exists, true when it was created. It closes the
        /// command only after a creation attempt.
        /// </summary>
        private static bool Tabelle_AKTIENVOTUM_SQL(System.Data.SqlClient.SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Result = false;

            if (!FIMANDatenbank.TabelleExist("AKTIENVOTUM", LSQLServer))
            {
                try
                {
                    cmd.CommandText = SQL_Text_AKTIENVOTUM(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Result = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIENVOTUM_SQL", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd);
                }
            }
            return Result;
        }

        /// <summary>
        /// Ensures AKTIEN_KATEGORIEN exists for the configured format. It returns true if the table
        /// was already there.
        /// </summary>
        private static bool Datenbank_TabellenCheck_AKTIEN_KATEGORIEN(SQLDatenbank LSQLServer)
        {
            bool Result = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLExpress_2016:
                    case DatenbankFormat.MYSQL_5:
                        if (!FIMANDatenbank.TabelleExist("AKTIEN_KATEGORIEN", LSQLServer))
                        {
                            // Tabelle_AKTIEN_KATEGORIEN_SQL repeats the existence check itself, so
                            // it is also correct when called without this guard.
                            Result = (Tabelle_AKTIEN_KATEGORIEN_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer));
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        if (!FIMANDatenbank.TabelleExist("AKTIEN_KATEGORIEN", LSQLServer))
                        {
                            Result = (Tabelle_AKTIEN_KATEGORIEN_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer));
                        }
                        break;
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_AKTIEN_KATEGORIEN", ex);
                throw;
            }
            return Result;
        }

        /// <summary>
        /// Creates AKTIEN_KATEGORIEN on SQL Server if it is missing. Unlike the AKTIENVOTUM
        /// helpers, this one returns true when the table already exists, so true means "table is
        /// present".
        /// </summary>
        private static bool Tabelle_AKTIEN_KATEGORIEN_SQL(System.Data.SqlClient.SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Result = false;

            if (!FIMANDatenbank.TabelleExist("AKTIEN_KATEGORIEN", LSQLServer))
            {
                try
                {
                    // The statement text comes from SQL_Text_AKTIENKATEGORIEN. Note that the
                    // method name has no underscore, unlike the table name.
                    cmd.CommandText = SQL_Text_AKTIENKATEGORIEN(LSQLServer);
                    cmd.ExecuteNonQuery();
                    Result = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIEN_KATEGORIEN_SQL", ex);
                    throw;
                }
                finally
                {
                    // CloseDB runs only when a create was attempted. On the else branch the
                    // command is not closed here.
                    FIMANDatenbank.CloseDB(cmd);
                }
            }
            else
            {
                // An existing table counts as success.
                Result = true;
            }
            return Result;
        }

        /// <summary>
        /// Ensures ÜBERWEISUNGEN exists. The table name contains a non-ASCII letter and is used
        /// unquoted in the CREATE text, so the existence check and the statement must spell it the
        /// same way.
        /// </summary>
        private static bool Datenbank_TabellenCheck_ÜBERWEISUNGEN(SQLDatenbank LSQLServer)
        {
            bool Result = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLExpress_2016:
                    case DatenbankFormat.MYSQL_5:
                        if (!FIMANDatenbank.TabelleExist("ÜBERWEISUNGEN", LSQLServer))
                        {
                            Result = (Tabelle_ÜBERWEISUNGEN_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer));
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        if (!FIMANDatenbank.TabelleExist("ÜBERWEISUNGEN", LSQLServer))
                        {
                            Result = (Tabelle_ÜBERWEISUNGEN_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer));
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_ÜBERWEISUNGEN", ex);
                throw;
            }
            return Result;
        }

        /// <summary>
        /// Creates ÜBERWEISUNGEN on a Compact command without its own existence check. Callers go
        /// through Datenbank_TabellenCheck_ÜBERWEISUNGEN for that. This helper always closes the
        /// command in finally.
        /// </summary>
        private static bool Tabelle_ÜBERWEISUNGEN_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Result = false;

            try
            {
                // The statement builder switches on the format again, so the Compact branch with
                // NVARCHAR and nTEXT columns is chosen only if LSQLServer reports SQLCompact_5.
                cmd.CommandText = SQL_Text_ÜBERWEISUNGsDatenbank(LSQLServer);
                cmd.ExecuteNonQuery();
                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_ÜBERWEISUNGEN_SqlCe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return Result;
        }

        /// <summary>
        /// Ensures SCHRIFTVERKEHR exists for the configured format. It returns true when nothing
        /// needed creating.
        /// </summary>
        private static bool Datenbank_TabellenCheck_SCHRIFTVERKEHR(SQLDatenbank LSQLServer)
        {
            bool Result = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLExpress_2016:
                    case DatenbankFormat.MYSQL_5:
                        if (!FIMANDatenbank.TabelleExist("SCHRIFTVERKEHR", LSQLServer))
                        {
                            Result = (Tabelle_SCHRIFTVERKEHR_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer));
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        if (!FIMANDatenbank.TabelleExist("SCHRIFTVERKEHR", LSQLServer))
                        {
                            Result = (Tabelle_SCHRIFTVERKEHR_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer));
                        }
                        break;
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_SCHRIFTVERKEHR", ex);
                throw;
            }
            return Result;
        }

        /// <summary>
        /// Builds CREATE TABLE SCHRIFTVERKEHR without brackets. The SQL Server branch uses VARCHAR
        /// and TEXT. The Compact branch uses NVARCHAR and nTEXT, because SQL Server Compact
        /// supports only the Unicode character types.
        /// </summary>
        private static string SQL_Text_Immobilien_SCHRIFTVERKEHR(SQLDatenbank LSQLServer)
        {
            string Result;

            Result = "CREATE TABLE SCHRIFTVERKEHR ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLExpress_2016:
                case DatenbankFormat.MYSQL_5:
                    // NR here has no column padding but is otherwise the same identity key as in
                    // the other tables.
                    Result = Result + "(NR INT IDENTITY(1,1) PRIMARY KEY NOT NULL," + Environment.NewLine;
                    Result = Result + "NR_IMMOBILIE               INT NOT NULL," + Environment.NewLine;
                    // BETREFF allows 40 characters on both engines. Longer subjects fail the
                    // insert.
                    Result = Result + "BETREFF                    VARCHAR(40) NOT NULL," + Environment.NewLine;
                    Result = Result + "DATUM                      DATETIME NOT NULL," + Environment.NewLine;
                    // TEXT and nTEXT have no length limit in the declaration, but BERICHT is still
                    // NOT NULL, so an empty report must be stored as an empty string.
                    Result = Result + "BERICHT                    TEXT NOT NULL)";
                    break;
                case DatenbankFormat.SQLCompact_5:
                    Result = Result + "(NR INT IDENTITY(1,1) PRIMARY KEY NOT NULL," + Environment.NewLine;
                    Result = Result + "NR_IMMOBILIE               INT NOT NULL," + Environment.NewLine;
                    Result = Result + "BETREFF                    NVARCHAR(40) NOT NULL," + Environment.NewLine;
                    Result = Result + "DATUM                      DATETIME NOT NULL," + Environment.NewLine;
                    Result = Result + "BERICHT                    nTEXT NOT NULL)";
                    break;
            }

            return Result;
        }

        /// <summary>
        /// Creates SCHRIFTVERKEHR on SQL Server. It closes the command in finally whether or not
        /// the create succeeded.
        /// </summary>
        private static bool Tabelle_SCHRIFTVERKEHR_SQL(System.Data.SqlClient.SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Result = false;

            try
            {
                cmd.CommandText = SQL_Text_Immobilien_SCHRIFTVERKEHR(LSQLServer);
                cmd.ExecuteNonQuery();
                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_SCHRIFTVERKEHR_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return Result;
        }

        /// <summary>
        /// Creates SCHRIFTVERKEHR on Compact. It has the same contract as the SQL Server version:
        /// no existence check of its own, and it always closes the command.
        /// </summary>
        private static bool Tabelle_SCHRIFTVERKEHR_SqlCe(System.Data.SqlServerCe.SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool Result = false;

            try
            {
                cmd.CommandText = SQL_Text_Immobilien_SCHRIFTVERKEHR(LSQLServer);
                cmd.ExecuteNonQuery();
                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_SCHRIFTVERKEHR_SqlCe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return Result;
        }

        /// <summary>
        /// Builds CREATE TABLE ÜBERWEISUNGEN. The two branches differ only in their type names:
        /// VARCHAR/TEXT for SQL Server and MYSQL_5, NVARCHAR/nTEXT for Compact. The lengths are the
        /// same, so data moves between the engines without truncation rules changing.
        /// </summary>
        private static string SQL_Text_ÜBERWEISUNGsDatenbank(SQLDatenbank LSQLServer)
        {
            string Result = "CREATE TABLE ÜBERWEISUNGEN ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLExpress_2016:
                case DatenbankFormat.MYSQL_5:
                    Result = Result + "(NR              INT IDENTITY(1,1) PRIMARY KEY NOT NULL," + Environment.NewLine;
                    // The column widths are fixed limits. An insert longer than the width fails
                    // instead of being cut, so input has to be trimmed to these sizes beforehand.
                    Result = Result + "EMPF_NAME        VARCHAR(27) NOT NULL," + Environment.NewLine;
                    Result = Result + "EMPF_KONTO       VARCHAR(10) NOT NULL," + Environment.NewLine;
                    Result = Result + "EMPF_BLZ         VARCHAR(8) NOT NULL," + Environment.NewLine;
                    Result = Result + "EMPF_BANK        VARCHAR(27) NOT NULL," + Environment.NewLine;
                    Result = Result + "AUFTR_BANK       VARCHAR(27) NOT NULL," + Environment.NewLine;
                    Result = Result + "AUFTR_BLZ        VARCHAR(8) NOT NULL," + Environment.NewLine;
                    // AUFTR_IBAN allows 34 characters, the maximum IBAN length. AUFTR_BIC is much
                    // wider at 250.
                    Result = Result + "AUFTR_IBAN       VARCHAR(34) NOT NULL," + Environment.NewLine;
                    Result = Result + "AUFTR_BIC        VARCHAR(250) NOT NULL," + Environment.NewLine;
                    // DATUM and angelegt are FLOAT, not DATETIME, so any code reading them must
                    // convert the number itself.
                    Result = Result + "DATUM            FLOAT NOT NULL," + Environment.NewLine;
                    Result = Result + "BETRAG           FLOAT NOT NULL," + Environment.NewLine;
                    Result = Result + "VERW1            VARCHAR(27) NOT NULL," + Environment.NewLine;
                    Result = Result + "VERW2            VARCHAR(27) NOT NULL," + Environment.NewLine;
                    Result = Result + "VERW3            VARCHAR(27) NOT NULL," + Environment.NewLine;
                    Result = Result + "VERW4            VARCHAR(27) NOT NULL," + Environment.NewLine;
                    Result = Result + "AG               VARCHAR(27) NOT NULL," + Environment.NewLine;
                    Result = Result + "KONTO            VARCHAR(10) NOT NULL," + Environment.NewLine;
                    Result = Result + "BELEG            VARCHAR(9) NOT NULL," + Environment.NewLine;
                    Result = Result + "SOLL             VARCHAR(15) NOT NULL," + Environment.NewLine;
                    Result = Result + "HABEN            VARCHAR(15) NOT NULL," + Environment.NewLine;
                    Result = Result + "BUCHEN           INT NOT NULL," + Environment.NewLine;
                    Result = Result + "DTA              INT NOT NULL," + Environment.NewLine;
                    Result = Result + "angelegt         FLOAT NOT NULL," + Environment.NewLine;
                    Result = Result + "reserve1         VARCHAR(40) NOT NULL," + Environment.NewLine;
                    Result = Result + "reserve2         VARCHAR(40) NOT NULL," + Environment.NewLine;
                    // bemerkung is NOT NULL, so an insert without a remark must pass an empty
                    // string.
                    Result = Result + "bemerkung        TEXT NOT NULL)";
                    break;
                case DatenbankFormat.SQLCompact_5:
                    Result = Result + "(NR              INT IDENTITY(1,1) PRIMARY KEY NOT NULL," + Environment.NewLine;
                    Result = Result + "EMPF_NAME        NVARCHAR(27) NOT NULL," + Environment.NewLine;
                    Result = Result + "EMPF_KONTO       NVARCHAR(10) NOT NULL," + Environment.NewLine;
                    Result = Result + "EMPF_BLZ         NVARCHAR(8) NOT NULL," + Environment.NewLine;
                    Result = Result + "EMPF_BANK        NVARCHAR(27) NOT NULL," + Environment.NewLine;
                    Result = Result + "AUFTR_BANK       NVARCHAR(27) NOT NULL," + Environment.NewLine;
                    Result = Result + "AUFTR_BLZ        NVARCHAR(8) NOT NULL," + Environment.NewLine;
                    Result = Result + "AUFTR_IBAN       NVARCHAR(34) NOT NULL," + Environment.NewLine;
                    Result = Result + "AUFTR_BIC        NVARCHAR(250) NOT NULL," + Environment.NewLine;
                    Result = Result + "DATUM            FLOAT NOT NULL," + Environment.NewLine;
                    Result = Result + "BETRAG           FLOAT NOT NULL," + Environment.NewLine;
                    Result = Result + "VERW1            NVARCHAR(27) NOT NULL," + Environment.NewLine;
                    Result = Result + "VERW2            NVARCHAR(27) NOT NULL," + Environment.NewLine;
                    Result = Result + "VERW3            NVARCHAR(27) NOT NULL," + Environment.NewLine;
                    Result = Result + "VERW4            NVARCHAR(27) NOT NULL," + Environment.NewLine;
                    Result = Result + "AG               NVARCHAR(27) NOT NULL," + Environment.NewLine;
                    Result = Result + "KONTO            NVARCHAR(10) NOT NULL," + Environment.NewLine;
                    Result = Result + "BELEG            NVARCHAR(9) NOT NULL," + Environment.NewLine;
                    Result = Result + "SOLL             NVARCHAR(15) NOT NULL," + Environment.NewLine;
                    Result = Result + "HABEN            NVARCHAR(15) NOT NULL," + Environment.NewLine;
                    Result = Result + "BUCHEN           INT NOT NULL," + Environment.NewLine;
                    Result = Result + "DTA              INT NOT NULL," + Environment.NewLine;
                    Result = Result + "angelegt         FLOAT NOT NULL," + Environment.NewLine;
                    Result = Result + "reserve1         NVARCHAR(40) NOT NULL," + Environment.NewLine;
                    Result = Result + "reserve2         NVARCHAR(40) NOT NULL," + Environment.NewLine;
                    Result = Result + "bemerkung        nTEXT NOT NULL)";
                    break;
            }
            return Result;
        }

        /// <summary>
        /// Creates ÜBERWEISUNGEN on SQL Server and closes the command in finally. Success depends
        /// only on ExecuteNonQuery not throwing.
        /// </summary>
        private static bool Tabelle_ÜBERWEISUNGEN_SQL(System.Data.SqlClient.SqlCommand MySQLDbCommand, SQLDatenbank LSQLServer)
        {
            bool Result = false;

            try
            {
                MySQLDbCommand.CommandText = SQL_Text_ÜBERWEISUNGsDatenbank(LSQLServer);
                MySQLDbCommand.ExecuteNonQuery();
                Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_ÜBERWEISUNGEN_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(MySQLDbCommand);
            }

            return Result;
        }

        /// <summary>
        /// Ensures EStSteuerErklaerung exists. LMandant reaches only the SQL Server helper; the
        /// Compact helper is called without it. It returns true when the table is already present
        /// or the format matches no case.
        /// </summary>
        private static bool Datenbank_TabellenCheck_EStSteuerErklaerung(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Result = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLExpress_2016:
                    case DatenbankFormat.MYSQL_5:
                        if (!FIMANDatenbank.TabelleExist("EStSteuerErklaerung", LSQLServer))
                        {
                            Result = (Tabelle_EStSteuerErklaerung_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer, LMandant));
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        if (!FIMANDatenbank.TabelleExist("EStSteuerErklaerung", LSQLServer))
                        {
                            Result = (Tabelle_EStSteuerErklaerung_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer));
                        }
                        break;
                }
            }
            catch (Exception ex)
            {

                // This log source is prefixed with the class name, unlike the other entries in
                // this file, so searches in the error log need the full string.
                FIMANLogging.WriteErrorLog("ERROR", "FIMANCreateDatenbank:Datenbank_TabellenCheck_EStSteuerErklaerung", ex);
                throw;
            }
            return Result;
        }
    }
}
