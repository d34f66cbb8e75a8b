using System;
using System.Data.SqlClient;
using System.Data.SqlServerCe;
using System.Windows.Forms;

namespace FIMAN
{
    public partial class FIMANCreateDatenbank
    {
        #region Sql Main Tabelle Immobilien
        /// <summary>
        /// The SQL Server branch uses VARCHAR and TEXT, and the compact branch uses NVARCHAR and
        /// nTEXT. Both branches must list the same columns in the same order with the same sizes,
        /// so code that reads or writes this table sees one layout on either database. If a column
        /// is added to only one branch, the two schemas drift apart.
        /// </summary>
        private static string SQL_Text_Immobilien_IMMOBILIEN(SQLDatenbank LSQLServer)
        {
            string LStr_Text = null;

            LStr_Text = "CREATE TABLE IMMOBILIEN ";

            // A format matched by no case leaves only "CREATE TABLE IMMOBILIEN " with no column
            // list, and that statement fails when it is executed.
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                    {
                        // NR is an identity key starting at 1 with step 1, so inserts must not
                        // supply it. Every other column is NOT NULL, so inserts must give a value
                        // for each of them, even if it is only an empty string, zero or a date.
                        LStr_Text = LStr_Text + "(NR INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";

                        LStr_Text = LStr_Text + "NAME                         VARCHAR(40) NOT NULL,";
                        LStr_Text = LStr_Text + "IMMOBILIE                    VARCHAR(40) NOT NULL,";

                        LStr_Text = LStr_Text + "INFO                         TEXT NOT NULL,";

                        LStr_Text = LStr_Text + "KAUFSUMME                    FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "PROVISION                    FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "GESAMTE_KAUFSUMME            FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "BAUTRAEGER                   VARCHAR(120) NOT NULL,";
                        LStr_Text = LStr_Text + "BAUTRAEGER_ADRESSE_DRAVENO    VARCHAR(40) NOT NULL,";

                        LStr_Text = LStr_Text + "MAKLER                       VARCHAR(120) NOT NULL,";
                        LStr_Text = LStr_Text + "MAKLER_ADRESSE_DRAVENO        VARCHAR(40) NOT NULL,";

                        LStr_Text = LStr_Text + "GROESSE                      FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "ADRESSE_OBJEKT               VARCHAR(120) NOT NULL,";
                        LStr_Text = LStr_Text + "ADRESSE_OBJEKT_DRAVENO        VARCHAR(40) NOT NULL,";


                        LStr_Text = LStr_Text + "BAUZEITRAUM                  VARCHAR(120) NOT NULL,";

                        LStr_Text = LStr_Text + "DATUM_FERTIGSTELLUNG         DATETIME NOT NULL,";
                        LStr_Text = LStr_Text + "DATUM_ERSTBEZUG              DATETIME NOT NULL,";

                        LStr_Text = LStr_Text + "ART_IMMOBILIE                VARCHAR(120) NOT NULL,";

                        LStr_Text = LStr_Text + "LETZTE_MIETEINNAME           FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "ZIMMER_ANZAHL                FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "BILD                         TEXT NOT NULL,";

                        LStr_Text = LStr_Text + "MEHRERE_MIETPARTEIEN         FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "BESCHREIBUNG                 TEXT NOT NULL,";

                        LStr_Text = LStr_Text + "DATUM_KAUF                   DATETIME NOT NULL,";
                        LStr_Text = LStr_Text + "EINHEITSWERT                 FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "SUMME_BRAND                  FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "SUMME_WERT                   FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "GROESSE_GRUND                FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "MIETER                       VARCHAR(120) NOT NULL,";
                        LStr_Text = LStr_Text + "MIETER_ADRESSE_DRAVENO        VARCHAR(40) NOT NULL,";

                        LStr_Text = LStr_Text + "VERWALTER                    VARCHAR(120) NOT NULL,";
                        LStr_Text = LStr_Text + "VERWALTER_ADRESSE_DRAVENO     VARCHAR(40) NOT NULL,";

                        LStr_Text = LStr_Text + "KUECHEN_BAUART               VARCHAR(120) NOT NULL,";
                        LStr_Text = LStr_Text + "KUECHEN_AUSSTATTUNG          VARCHAR(120) NOT NULL,";

                        LStr_Text = LStr_Text + "HEIZUNGSTYP                  VARCHAR(120) NOT NULL,";

                        LStr_Text = LStr_Text + "NUTZFLAECHE                  FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "LETZTE_MIETANPASSUNG         DATETIME NOT NULL,";

                        LStr_Text = LStr_Text + "NEBENKOSTEN                  FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "KAUTION                      FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "BALKON_ANZAHL                FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "BALKON_FLAECHE               FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "BAD_ANZAHL                   FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "BAD_FLAECHE                  FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "BAD_AUSSTATTUNG              VARCHAR(120) NOT NULL,";

                        LStr_Text = LStr_Text + "KUECHEN_ANZAHL               FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "KUECHEN_FLAECHE              FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "KELLER_ANZAHL                FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "KELLER_FLAECHE               FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "SPEICHER_ANZAHL              FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "SPEICHER_FLAECHE             FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "SUMME_ANSCHAFFUNGEN          FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "SUMME_AUSGABEN               FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "SUMME_EINNAHMEN              FLOAT NOT NULL,";

                        // KENNUNG is the last column, and its definition carries the closing
                        // parenthesis. A column appended after it must move the ")" and end
                        // KENNUNG with a comma instead.
                        LStr_Text = LStr_Text + "KENNUNG                      INT NOT NULL)";

                    }
                    break;
                // SQL Server Compact has no VARCHAR or TEXT types, so this branch uses the Unicode
                // types NVARCHAR and nTEXT in their place.
                case DatenbankFormat.SQLCompact_5:
                    {
                        LStr_Text = LStr_Text + "(NR INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";

                        LStr_Text = LStr_Text + "NAME                         NVARCHAR(40) NOT NULL,";
                        LStr_Text = LStr_Text + "IMMOBILIE                    NVARCHAR(40) NOT NULL,";
                        LStr_Text = LStr_Text + "INFO                         nTEXT NOT NULL,";
                        LStr_Text = LStr_Text + "KAUFSUMME                    FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "PROVISION                    FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "GESAMTE_KAUFSUMME            FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "BAUTRAEGER                   NVARCHAR(120) NOT NULL,";
                        LStr_Text = LStr_Text + "BAUTRAEGER_ADRESSE_DRAVENO    NVARCHAR(40) NOT NULL,";
                        LStr_Text = LStr_Text + "MAKLER                       NVARCHAR(120) NOT NULL,";
                        LStr_Text = LStr_Text + "MAKLER_ADRESSE_DRAVENO        NVARCHAR(40) NOT NULL,";
                        LStr_Text = LStr_Text + "GROESSE                      FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "ADRESSE_OBJEKT               NVARCHAR(120) NOT NULL,";
                        LStr_Text = LStr_Text + "ADRESSE_OBJEKT_DRAVENO        NVARCHAR(40) NOT NULL,";


                        LStr_Text = LStr_Text + "BAUZEITRAUM                  NVARCHAR(120) NOT NULL,";

                        LStr_Text = LStr_Text + "DATUM_FERTIGSTELLUNG         DATETIME NOT NULL,";
                        LStr_Text = LStr_Text + "DATUM_ERSTBEZUG              DATETIME NOT NULL,";

                        LStr_Text = LStr_Text + "ART_IMMOBILIE                NVARCHAR(120) NOT NULL,";

                        LStr_Text = LStr_Text + "LETZTE_MIETEINNAME           FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "ZIMMER_ANZAHL                FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "BILD                         nTEXT NOT NULL,";

                        LStr_Text = LStr_Text + "MEHRERE_MIETPARTEIEN         FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "BESCHREIBUNG                 nTEXT NOT NULL,";

                        LStr_Text = LStr_Text + "DATUM_KAUF                   DATETIME NOT NULL,";
                        LStr_Text = LStr_Text + "EINHEITSWERT                 FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "SUMME_BRAND                  FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "SUMME_WERT                   FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "GROESSE_GRUND                FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "MIETER                       NVARCHAR(120) NOT NULL,";
                        LStr_Text = LStr_Text + "MIETER_ADRESSE_DRAVENO        NVARCHAR(40) NOT NULL,";

                        LStr_Text = LStr_Text + "VERWALTER                    NVARCHAR(120) NOT NULL,";
                        LStr_Text = LStr_Text + "VERWALTER_ADRESSE_DRAVENO     NVARCHAR(40) NOT NULL,";

                        LStr_Text = LStr_Text + "KUECHEN_BAUART               NVARCHAR(120) NOT NULL,";
                        LStr_Text = LStr_Text + "KUECHEN_AUSSTATTUNG          NVARCHAR(120) NOT NULL,";

                        LStr_Text = LStr_Text + "HEIZUNGSTYP                  NVARCHAR(120) NOT NULL,";

                        LStr_Text = LStr_Text + "NUTZFLAECHE                  FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "LETZTE_MIETANPASSUNG         DATETIME NOT NULL,";

                        LStr_Text = LStr_Text + "NEBENKOSTEN                  FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "KAUTION                      FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "BALKON_ANZAHL                FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "BALKON_FLAECHE               FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "BAD_ANZAHL                   FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "BAD_FLAECHE                  FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "BAD_AUSSTATTUNG              NVARCHAR(120) NOT NULL,";

                        LStr_Text = LStr_Text + "KUECHEN_ANZAHL               FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "KUECHEN_FLAECHE              FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "KELLER_ANZAHL                FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "KELLER_FLAECHE               FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "SPEICHER_ANZAHL              FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "SPEICHER_FLAECHE             FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "SUMME_ANSCHAFFUNGEN          FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "SUMME_AUSGABEN               FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "SUMME_EINNAHMEN              FLOAT NOT NULL,";

                        // Like the SQL Server branch, this one ends at KENNUNG with the closing
                        // parenthesis, and the two must be kept the same.
                        LStr_Text = LStr_Text + "KENNUNG                      INT NOT NULL)";
                    }
                    break;
            }


            return LStr_Text;
        }

        /// <summary>
        /// Runs the CREATE statement for the Abrechnungen table on an open compact command. It
        /// returns true only if ExecuteNonQuery did not throw. A failure is logged and rethrown, so
        /// callers never see false from this method. The finally block hands the command to CloseDB
        /// on success and on failure alike.
        /// </summary>
        private static bool Tabelle_Immobilien_Abrechnungen_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool LBln_Returnwert = false;
            try
            {
                cmd.CommandText = SQL_Text_Immobilien_Abrechnungen(LSQLServer);
                cmd.ExecuteNonQuery();

                LBln_Returnwert = true;
            }

            catch (Exception ex)
            {
                // The log name differs in case from the method name. A search of the log must use
                // this string as it stands.
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_IMMOBILIEN_Abrechnungen_SqlCe", ex);
                // "throw;" keeps the original stack trace, and the caller's own catch logs the
                // same error a second time.
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return LBln_Returnwert;

        }
        /// <summary>
        /// Creates the IMMOBILIEN table on a compact database. It does not check first whether the
        /// table exists, so a second call fails inside ExecuteNonQuery, and that error is logged
        /// and rethrown.
        /// </summary>
        private static bool Tabelle_IMMOBILIEN_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool LBln_Returnwert = false;
            try
            {
                // The statement text still follows LSQLServer's format. With a server format, this
                // compact command would be given the VARCHAR and TEXT variant.
                cmd.CommandText = SQL_Text_Immobilien_IMMOBILIEN(LSQLServer);
                cmd.ExecuteNonQuery();

                LBln_Returnwert = true;
            }

            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_IMMOBILIEN_SqlCe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return LBln_Returnwert;

        }
        #endregion

        #region Freistellungsauftrag
        /// <summary>
        /// Creates the Freistellung table only when TabelleExist reports it missing, so it can run
        /// at every start without touching an existing table. It returns true when the table was
        /// already there, when the format matches no case, or when the create call succeeded.
        /// Errors are logged here and rethrown.
        /// </summary>
        private static bool Datenbank_TabellenCheck_Freistellung(SQLDatenbank LSQLServer)
        {
            bool LBln_Returnwert = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        {
                            // The existence check and the create are two separate steps. Another
                            // process that creates the table between them makes the CREATE fail,
                            // and that failure surfaces as an exception.
                            if (!FIMANDatenbank.TabelleExist("Freistellung", LSQLServer))
                            {
                                // Datenbank_openSql builds the command that
                                // Tabelle_Freistellung_SQL then closes in its finally block, so
                                // the connection is not left open here.
                                LBln_Returnwert = Tabelle_Freistellung_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                            }
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        {
                            // The same table name is checked for the compact file, and the create
                            // goes through the SqlCe command path.
                            if (!FIMANDatenbank.TabelleExist("Freistellung", LSQLServer))
                            {
                                LBln_Returnwert = Tabelle_Freistellung_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            }
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_Freistellung", ex);

                throw;
            }
            return LBln_Returnwert;
        }

        /// <summary>
        /// One column list serves all three formats. NVARCHAR is accepted by both SQL Server and
        /// SQL Server Compact, so no separate branch is needed.
        /// </summary>
        private static string SQL_Text_Freistellung(SQLDatenbank LSQLServer)
        {
            string LStr_Text = null;

            // The square brackets quote the table name in both SQL dialects. TabelleExist is given
            // the name without brackets.
            LStr_Text = "CREATE TABLE [Freistellung] ";

            // An unknown format returns the statement head without columns.
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                case DatenbankFormat.SQLCompact_5:
                    {

                        // NR is the identity key with seed 1 and step 1.
                        LStr_Text = LStr_Text + "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";

                        LStr_Text = LStr_Text + "BANK                         NVARCHAR(250) NOT NULL,";
                        LStr_Text = LStr_Text + "Nummer                       NVARCHAR(250) NOT NULL,";


                        LStr_Text = LStr_Text + "BETRAG                       FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "AENDERUNG                    DATETIME NOT NULL,";

                        LStr_Text = LStr_Text + "frist                        DATETIME NOT NULL,";

                        // Konto is limited to 15 characters. Longer account values fail on insert.
                        LStr_Text = LStr_Text + "Konto                        NVARCHAR(15) NOT NULL,";

                        // Index1 is the last column, and its definition closes the column list.
                        LStr_Text = LStr_Text + "Index1                       INT NOT NULL)";
                    }
                    break;
            }


            return LStr_Text;
        }

        /// <summary>
        /// Compact path for the Freistellung table. It has the same return and exception rules as
        /// the other Tabelle_ helpers, and CloseDB always runs on the command.
        /// </summary>
        private static bool Tabelle_Freistellung_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool LBln_Returnwert = false;
            try
            {
                cmd.CommandText = SQL_Text_Freistellung(LSQLServer);
                cmd.ExecuteNonQuery();

                LBln_Returnwert = true;
            }

            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Freistellung_SqlCe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return LBln_Returnwert;

        }

        /// <summary>
        /// SQL Server path for the Freistellung table. The statement is the same as on the compact
        /// path, since SQL_Text_Freistellung has a single shared branch.
        /// </summary>
        private static bool Tabelle_Freistellung_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool LBln_Returnwert = false;
            try
            {
                cmd.CommandText = SQL_Text_Freistellung(LSQLServer);
                cmd.ExecuteNonQuery();

                LBln_Returnwert = true;
            }

            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Freistellung_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return LBln_Returnwert;

        }
        #endregion

        #region Versicherungen
        /// <summary>
        /// A shared column list for all formats. The table holds five fixed pairs of SCHUTZ_ART and
        /// SCHUTZ_SUMME, so a record can carry at most five coverage entries.
        /// </summary>
        private static string SQL_Text_Versicherung(SQLDatenbank LSQLServer)
        {
            string LStr_Text = null;

            LStr_Text = "CREATE TABLE [Versicherung] ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                case DatenbankFormat.SQLCompact_5:

                    {

                        LStr_Text = LStr_Text + "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";

                        LStr_Text = LStr_Text + "VERSICHERUNG                 NVARCHAR(250) NOT NULL,";
                        LStr_Text = LStr_Text + "GESELLSCHAFT                 NVARCHAR(250) NOT NULL,";
                        LStr_Text = LStr_Text + "VertragsNR                   NVARCHAR(250) NOT NULL,";


                        LStr_Text = LStr_Text + "BETRAG                       FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "JA_BEITRAG                   FLOAT NOT NULL,";
                        // RATE_ART is stored as INT. This code does not set out what its values
                        // mean.
                        LStr_Text = LStr_Text + "RATE_ART                     INT NOT NULL,";

                        LStr_Text = LStr_Text + "VON                          DATETIME NOT NULL,";
                        LStr_Text = LStr_Text + "BIS                          DATETIME NOT NULL,";
                        LStr_Text = LStr_Text + "ZAHL                         FLOAT NOT NULL,";

                        // The index columns mix case: index1, index2 and INDEX3. The identifiers
                        // are the same in case-insensitive collation. Under a case-sensitive
                        // collation, queries must use this exact spelling.
                        LStr_Text = LStr_Text + "index1                       INT NOT NULL,";
                        LStr_Text = LStr_Text + "index2                       INT NOT NULL,";
                        LStr_Text = LStr_Text + "INDEX3                       INT NOT NULL,";

                        LStr_Text = LStr_Text + "SCHUTZ_ART1                  NVARCHAR(250) NOT NULL,";
                        LStr_Text = LStr_Text + "SCHUTZ_SUMME1                FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "SCHUTZ_ART2                  NVARCHAR(250) NOT NULL,";
                        LStr_Text = LStr_Text + "SCHUTZ_SUMME2                FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "SCHUTZ_ART3                  NVARCHAR(250) NOT NULL,";
                        LStr_Text = LStr_Text + "SCHUTZ_SUMME3                FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "SCHUTZ_ART4                  NVARCHAR(250) NOT NULL,";
                        LStr_Text = LStr_Text + "SCHUTZ_SUMME4                FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "SCHUTZ_ART5                  NVARCHAR(250) NOT NULL,";
                        // SCHUTZ_SUMME5 closes the column list with the parenthesis.
                        LStr_Text = LStr_Text + "SCHUTZ_SUMME5                FLOAT NOT NULL)";
                    }
                    break;
            }


            return LStr_Text;
        }
        #endregion

        #region Zeitschriften

        /// <summary>
        /// Builds the statement for the table named Zeitschrift, while the method name says
        /// Zeitschriften. Existence checks and queries must use the singular table name.
        /// </summary>
        private static string SQL_Text_Zeitschriften(SQLDatenbank LSQLServer)
        {
            string LStr_Text = null;

            LStr_Text = "CREATE TABLE [Zeitschrift] ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                case DatenbankFormat.SQLCompact_5:
                    {

                        LStr_Text = LStr_Text + "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";

                        LStr_Text = LStr_Text + "NAME                         NVARCHAR(250) NOT NULL,";
                        LStr_Text = LStr_Text + "VERLAG                       NVARCHAR(250) NOT NULL,";

                        LStr_Text = LStr_Text + "BETRAG                       FLOAT NOT NULL,";
                        LStr_Text = LStr_Text + "KD                           NVARCHAR(250) NOT NULL,";
                        LStr_Text = LStr_Text + "Nummer                       NVARCHAR(250) NOT NULL,";


                        LStr_Text = LStr_Text + "VON                          DATETIME NOT NULL,";
                        LStr_Text = LStr_Text + "BIS                          DATETIME NOT NULL,";

                        LStr_Text = LStr_Text + "INDEX1                       INT NOT NULL,";

                        LStr_Text = LStr_Text + "BEMERKUNG                    NVARCHAR(250) NOT NULL,";

                        LStr_Text = LStr_Text + "RATE_ART                     INT NOT NULL,";
                        // JA_BEITRAG is the last column and carries the closing parenthesis.
                        LStr_Text = LStr_Text + "JA_BEITRAG                   FLOAT NOT NULL)";
                    }
                    break;
            }


            return LStr_Text;
        }
        #endregion

        /// <summary>
        /// SQL Server path for the Versicherung table. It has no existence check of its own, so the
        /// caller must make sure the table is missing. Otherwise ExecuteNonQuery fails, and the
        /// error is logged and rethrown.
        /// </summary>
        private static bool Tabelle_Versicherung_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool LBln_Returnwert = false;
            try
            {
                cmd.CommandText = SQL_Text_Versicherung(LSQLServer);
                cmd.ExecuteNonQuery();

                LBln_Returnwert = true;
            }

            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Versicherung_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return LBln_Returnwert;

        }

        #region Sql Tabelle Investitionen
        /// <summary>
        /// Creates the Investitionen table if it is missing, for the format in use. It returns true
        /// when nothing was needed or the create succeeded. Exceptions are logged and rethrown.
        /// </summary>
        private static bool Datenbank_TabellenCheck_Investitionen(SQLDatenbank LSQLServer)
        {
            bool LBln_Returnwert = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        {
                            if (!FIMANDatenbank.TabelleExist("Investitionen", LSQLServer))
                            {
                                LBln_Returnwert = Tabelle_Investitionen_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                            }
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("Investitionen", LSQLServer))
                            {
                                LBln_Returnwert = Tabelle_Investitionen_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            }
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_Investitionen", ex);
                throw;
            }
            return LBln_Returnwert;
        }

        /// <summary>
        /// Shared column list for the planned purchases. Here Konto allows 250 characters, unlike
        /// the 15 characters in Freistellung and in the statement tables.
        /// </summary>
        private static string SQL_Text_Investitionen(SQLDatenbank LSQLServer)
        {
            string LStr_Text = null;

            // The name is quoted in brackets, while TabelleExist receives the bare name
            // "Investitionen".
            LStr_Text = "CREATE TABLE [Investitionen] ";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                case DatenbankFormat.SQLCompact_5:
                    {

                        LStr_Text = LStr_Text + "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";

                        LStr_Text = LStr_Text + "Objekt                       NVARCHAR(250) NOT NULL,";
                        LStr_Text = LStr_Text + "Haendler                     NVARCHAR(250) NOT NULL,";
                        LStr_Text = LStr_Text + "Angebot                      NVARCHAR(250) NOT NULL,";

                        LStr_Text = LStr_Text + "Zieldatum                    DATETIME NOT NULL,";

                        LStr_Text = LStr_Text + "Kaufsumme                    FLOAT NOT NULL,";

                        LStr_Text = LStr_Text + "Konto                        NVARCHAR(250) NOT NULL)";
                    }
                    break;
            }


            return LStr_Text;
        }

        /// <summary>
        /// SQL Server path. The command is closed in finally whether or not the create succeeds.
        /// </summary>
        private static bool Tabelle_Investitionen_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool LBln_Returnwert = false;
            try
            {
                cmd.CommandText = SQL_Text_Investitionen(LSQLServer);
                cmd.ExecuteNonQuery();

                LBln_Returnwert = true;
            }

            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Investitionen_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return LBln_Returnwert;

        }

        /// <summary>
        /// Compact path with the same contract as the SQL Server variant.
        /// </summary>
        private static bool Tabelle_Investitionen_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool LBln_Returnwert = false;
            try
            {
                cmd.CommandText = SQL_Text_Investitionen(LSQLServer);
                cmd.ExecuteNonQuery();

                LBln_Returnwert = true;
            }

            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Investitionen_SqlCe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return LBln_Returnwert;

        }
        #endregion

        #region Sql Tabelle FiBuMonatsabschlussSummen
        /// <summary>
        /// Creates the FiBuMonatsabschlussSummen table if it is missing. Its create helpers take
        /// the same arguments as the other Tabelle_ helpers.
        /// </summary>
        private static bool Datenbank_TabellenCheck_FiBuMonatsabschlussSummen(SQLDatenbank LSQLServer)
        {
            bool LBln_Returnwert = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        {
                            // The name checked here must match the name used in the CREATE
                            // statement, or the table would be created again at every start and
                            // fail.
                            if (!FIMANDatenbank.TabelleExist("FiBuMonatsabschlussSummen", LSQLServer))
                            {
                                LBln_Returnwert = Tabelle_FiBuMonatsabschlussSummen_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                            }
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("FiBuMonatsabschlussSummen", LSQLServer))
                            {
                                LBln_Returnwert = Tabelle_FiBuMonatsabschlussSummen_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            }
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_FiBuMonatsabschlussSummen", ex);
                throw;
            }
            return LBln_Returnwert;
        }
        #endregion

        #region Ueberweisung
        /// <summary>
        /// Creates the Ueberweisung table if it is missing. Unlike the other tables, the table name
        /// is passed into the statement builder, so the same layout can be created under another
        /// name.
        /// </summary>
        private static bool Datenbank_TabellenCheck_Ueberweisung(SQLDatenbank LSQLServer)
        {
            bool LBln_Returnwert = true;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        {
                            if (!FIMANDatenbank.TabelleExist("Ueberweisung", LSQLServer))
                            {
                                // The bracketed name goes straight into the statement text, while
                                // the existence check uses the bare name. Both must name the same
                                // table.
                                LBln_Returnwert = Tabelle_Ueberweisung_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer, "[Ueberweisung]");
                            }
                        }
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        {
                            if (!FIMANDatenbank.TabelleExist("Ueberweisung", LSQLServer))
                            {
                                LBln_Returnwert = Tabelle_Ueberweisung_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer, "[Ueberweisung]");
                            }
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_Ueberweisung", ex);
                throw;
            }
            return LBln_Returnwert;

        }

        #endregion

        #region Sql Tabelle Ueberweisung
        /// <summary>
        /// Compact path for a transfer table under the name in LStr_Tabelle. That name is put into
        /// the SQL text as it is, without quoting or checks, so callers must pass a well-formed,
        /// already bracketed identifier.
        /// </summary>
        private static bool Tabelle_Ueberweisung_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer, string LStr_Tabelle)
        {
            bool LBln_Returnwert = false;
            try
            {
                cmd.CommandText = SQL_Text_Ueberweisungen(LSQLServer, LStr_Tabelle);
                cmd.ExecuteNonQuery();

                LBln_Returnwert = true;
            }

            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Ueberweisung_SqlCe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return LBln_Returnwert;

        }
        #endregion
    }



    #region HBCI
    partial class FIMANCreateDatenbank
    {
        /// <summary>
        /// Builds the CREATE statement for a bank statement table whose name the caller supplies.
        /// It uses two if blocks instead of a switch. A format matching neither block returns only
        /// "CREATE TABLE name " without columns.
        /// </summary>
        private static string SQL_Text_HBCIAuszug(SQLDatenbank LSQLServer, string LStr_Tabelle)
        {
            string LStr_Text;

            // The table name is joined in without escaping. Its brackets must come from the
            // caller.
            LStr_Text = "CREATE TABLE " + LStr_Tabelle + " ";

            if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.SQLCompact_5)
            {
                LStr_Text = LStr_Text + "(NR                              INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                LStr_Text = LStr_Text + "Art                              INT NOT NULL,";
                LStr_Text = LStr_Text + "Datum                            DATETIME NOT NULL,";
                LStr_Text = LStr_Text + "Konto                            nVARCHAR(15) NOT NULL,";

                // TIMESTAMP is a row version column that the database fills in itself. It is left
                // nullable and has no NOT NULL, so inserts must leave it out rather than supply a
                // value.
                LStr_Text = LStr_Text + "Timestamp                        TIMESTAMP,";

                // Inhalt holds the statement content as nTEXT, with no length limit in the schema.
                LStr_Text = LStr_Text + "Inhalt                           nTEXT NOT NULL)";
            }

            if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.SQL2005Express_1 || LSQLServer.SQLDatenbankFormat == DatenbankFormat.SQL2005Server_2)
            {
                LStr_Text = LStr_Text + "(NR                              INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";

                LStr_Text = LStr_Text + "Art                              INT NOT NULL,";
                LStr_Text = LStr_Text + "Datum                            DATETIME NOT NULL,";
                // Konto allows at most 15 characters, the same limit as on the compact branch.
                LStr_Text = LStr_Text + "Konto                            VARCHAR(15) NOT NULL,";

                LStr_Text = LStr_Text + "Timestamp                        TIMESTAMP,";

                LStr_Text = LStr_Text + "Inhalt                           TEXT NOT NULL)";
            }



            return LStr_Text;
        }

        /// <summary>
        /// Builds the transfer table with the same columns for both formats; only the text types
        /// differ. When a column is added, both blocks must change and keep the same order.
        /// </summary>
        private static string SQL_Text_Ueberweisungen(SQLDatenbank LSQLServer, string LStr_Tabelle)
        {
            string LStr_Text;

            LStr_Text = "CREATE TABLE " + LStr_Tabelle + " ";

            if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.SQLCompact_5)
            {
                LStr_Text = LStr_Text + "(NR                              INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";



                LStr_Text = LStr_Text + "AUFTRAGGEBER_BANK                nVARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "AUFTRAGGEBER_BLZ                 nVARCHAR(250) NOT NULL,";

                LStr_Text = LStr_Text + "TERMIN_DATUM                     DATETIME NOT NULL,";

                LStr_Text = LStr_Text + "EMPFAENGER_NAME                  nVARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "EMPFAENGER_KONTO                 nVARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "EMPFAENGER_BLZ                   nVARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "EMPFAENGER_BANK                  nVARCHAR(250) NOT NULL,";

                LStr_Text = LStr_Text + "BETRAG                           FLOAT NOT NULL,";

                LStr_Text = LStr_Text + "VERWENDUNGSZWECK1                nVARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "VERWENDUNGSZWECK2                nVARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "VERWENDUNGSZWECK3                nVARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "VERWENDUNGSZWECK4                nVARCHAR(250) NOT NULL,";

                LStr_Text = LStr_Text + "AUFTRAGGEBER_NAME                nVARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "AUFTRAGGEBER_KONTO               nVARCHAR(250) NOT NULL,";

                // ZEIT_RHYMTMUS is spelled this way in the schema. Queries must use the same
                // spelling.
                LStr_Text = LStr_Text + "ZEIT_RHYMTMUS                    INT NOT NULL,";

                LStr_Text = LStr_Text + "UEBERWEISUNG_DURCHGEFUEHRT       INT NOT NULL,";

                LStr_Text = LStr_Text + "BELEG                            nVARCHAR(250) NOT NULL,";



                LStr_Text = LStr_Text + "KONTO_SOLL                       nVARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "KONTO_HABEN                      nVARCHAR(250) NOT NULL,";

                LStr_Text = LStr_Text + "BUCHEN                           INT NOT NULL,";

                LStr_Text = LStr_Text + "BANKMETHODE                      nVARCHAR(250) NOT NULL,";

                LStr_Text = LStr_Text + "WAEHRUNG                         nVARCHAR(250) NOT NULL,";

                // The four AUSFUEHREN columns are INT NOT NULL, so every insert must set each of
                // them explicitly.
                LStr_Text = LStr_Text + "AUSFUEHREN_HBCI                  INT NOT NULL,";
                LStr_Text = LStr_Text + "AUSFUEHREN_DTA                   INT NOT NULL,";
                LStr_Text = LStr_Text + "AUSFUEHREN_PIN                   INT NOT NULL,";
                LStr_Text = LStr_Text + "AUSFUEHREN_Auslandsueberweisung  INT NOT NULL,";



                LStr_Text = LStr_Text + "IBAN                             nVARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "BIC                              nVARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "Zielland                         nVARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "AUFTRAGGEBER_IBAN                nVARCHAR(250) NOT NULL,";
                // AUFTRAGGEBER_BIC is the last column and closes the list. Its counterpart in the
                // server block must stay the same.
                LStr_Text = LStr_Text + "AUFTRAGGEBER_BIC                 nVARCHAR(250) NOT NULL)";
            }

            // Server types use VARCHAR in place of nVARCHAR. The wider spacing in some lines does
            // not change the SQL, because whitespace between tokens is ignored.
            if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.SQL2005Express_1 || LSQLServer.SQLDatenbankFormat == DatenbankFormat.SQL2005Server_2)
            {
                LStr_Text = LStr_Text + "(NR                              INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";

                LStr_Text = LStr_Text + "AUFTRAGGEBER_BANK                VARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "AUFTRAGGEBER_BLZ                 VARCHAR(250) NOT NULL,";

                LStr_Text = LStr_Text + "TERMIN_DATUM                     DATETIME NOT NULL,";

                LStr_Text = LStr_Text + "EMPFAENGER_NAME                   VARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "EMPFAENGER_KONTO                  VARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "EMPFAENGER_BLZ                    VARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "EMPFAENGER_BANK                   VARCHAR(250) NOT NULL,";

                LStr_Text = LStr_Text + "BETRAG                           FLOAT NOT NULL,";

                LStr_Text = LStr_Text + "VERWENDUNGSZWECK1                VARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "VERWENDUNGSZWECK2                VARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "VERWENDUNGSZWECK3                VARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "VERWENDUNGSZWECK4                VARCHAR(250) NOT NULL,";

                LStr_Text = LStr_Text + "AUFTRAGGEBER_NAME                VARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "AUFTRAGGEBER_KONTO               VARCHAR(250) NOT NULL,";

                LStr_Text = LStr_Text + "ZEIT_RHYMTMUS                    INT NOT NULL,";

                LStr_Text = LStr_Text + "UEBERWEISUNG_DURCHGEFUEHRT         INT NOT NULL,";

                LStr_Text = LStr_Text + "BELEG                            VARCHAR(250) NOT NULL,";


                LStr_Text = LStr_Text + "KONTO_SOLL                       VARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "KONTO_HABEN                      VARCHAR(250) NOT NULL,";

                LStr_Text = LStr_Text + "BUCHEN                           INT NOT NULL,";

                LStr_Text = LStr_Text + "BANKMETHODE                      VARCHAR(250) NOT NULL,";

                LStr_Text = LStr_Text + "WAEHRUNG                         VARCHAR(250) NOT NULL,";

                LStr_Text = LStr_Text + "AUSFUEHREN_HBCI                   INT NOT NULL,";
                LStr_Text = LStr_Text + "AUSFUEHREN_DTA                    INT NOT NULL,";
                LStr_Text = LStr_Text + "AUSFUEHREN_PIN                    INT NOT NULL,";
                LStr_Text = LStr_Text + "AUSFUEHREN_Auslandsueberweisung   INT NOT NULL,";

                LStr_Text = LStr_Text + "IBAN                             VARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "BIC                              VARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "Zielland                         VARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "AUFTRAGGEBER_IBAN                VARCHAR(250) NOT NULL,";
                LStr_Text = LStr_Text + "AUFTRAGGEBER_BIC                 VARCHAR(250) NOT NULL)";
            }


            return LStr_Text;
        }


        /// <summary>
        /// SQL Server path for a statement table under the name the caller gives. The command is
        /// closed in finally, and errors are logged and rethrown.
        /// </summary>
        private static bool Tabelle_HBCIAuszug_SQL(SqlCommand cmd, SQLDatenbank LSQLServer, string LStr_Tabelle)
        {
            bool LBln_Returnwert = false;
            try
            {
                cmd.CommandText = SQL_Text_HBCIAuszug(LSQLServer, LStr_Tabelle);
                cmd.ExecuteNonQuery();

                LBln_Returnwert = true;
            }

            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_HBCIAuszug_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }
            return LBln_Returnwert;

        }
    }





    #endregion


}
