using System;
using System.Data.SqlClient;
using System.Data.SqlServerCe;
using System.Windows.Forms;


namespace FIMAN
{
    public partial class FIMANCreateDatenbank
    {

        //DB Bankleitzahl

        #region DB_Bankleitzahl


        private static string SQL_Text_Bankleitzahlen(SQLDatenbank LSQLServer)
        {
            // For any format outside the three handled below, the string returned holds only this
            // prefix, with no column list.
            string LStr_SQL = null;

            LStr_SQL = "CREATE TABLE FiBuBANKLEITZAHLEN ";


            // Server formats get VARCHAR columns and the compact format gets NVARCHAR, because SQL
            // Server Compact only offers Unicode character types. Column names and lengths must
            // stay the same in both branches so the rest of the program reads one layout.
            switch (LSQLServer.SQLDatenbankFormat)
            {

                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                    // NR is an identity key, so the first inserted bank code gets 1, the next 2,
                    // and so on. Callers never supply it.
                    LStr_SQL = LStr_SQL + $"(NR                   INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";

                    // bzBLZ holds up to 8 characters and bzBIC up to 11. Longer values make the
                    // insert fail on a server database.
                    LStr_SQL = LStr_SQL + $"bzBLZ                 VARCHAR(8) NOT NULL,";

                    LStr_SQL = LStr_SQL + $"bzBIC                 VARCHAR(11) NOT NULL,";

                    LStr_SQL = LStr_SQL + $"bzGUELTIGBIS          DATETIME NOT NULL,";
                    LStr_SQL = LStr_SQL + $"bzBezeichnung         VARCHAR(80) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"bzKurzbezeichnung     VARCHAR(40) NOT NULL,";

                    LStr_SQL = LStr_SQL + $"bzPLZ                 VARCHAR(10) NOT NULL,";

                    LStr_SQL = LStr_SQL + $"bzOrt                 VARCHAR(40) NOT NULL,";

                    LStr_SQL = LStr_SQL + $"bzBTX_Kennung         VARCHAR(80) NOT NULL)";

                    break;

                case DatenbankFormat.SQLCompact_5:
                    LStr_SQL = LStr_SQL + $"(NR                   INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";


                    LStr_SQL = LStr_SQL + $"bzBLZ                 NVARCHAR(8) NOT NULL,";

                    LStr_SQL = LStr_SQL + $"bzBIC                 NVARCHAR(11) NOT NULL,";

                    LStr_SQL = LStr_SQL + $"bzGUELTIGBIS          DATETIME NOT NULL,";
                    LStr_SQL = LStr_SQL + $"bzBezeichnung         NVARCHAR(80) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"bzKurzbezeichnung     NVARCHAR(40) NOT NULL,";

                    LStr_SQL = LStr_SQL + $"bzPLZ                 NVARCHAR(10) NOT NULL,";

                    LStr_SQL = LStr_SQL + $"bzOrt                 NVARCHAR(40) NOT NULL,";

                    LStr_SQL = LStr_SQL + $"bzBTX_Kennung         NVARCHAR(80) NOT NULL)";

                    break;
            }

            return LStr_SQL;
        }




        /// <summary>
        /// Runs the CREATE TABLE for bank codes on an already opened server command. It does not
        /// check whether the table exists, so the caller must do that first. A second run fails and
        /// the exception propagates.
        /// </summary>
        private static bool Tabelle_FiBuBANKLEITZAHLEN_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {

            bool LBoo_Result = false;


            try
            {
                cmd.CommandText = SQL_Text_Bankleitzahlen(LSQLServer);
                cmd.ExecuteNonQuery();
                // The result becomes true only after the statement succeeds. Any failure is logged
                // and rethrown, so this method never returns false through the catch.
                LBoo_Result = true;

            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FiBuBANKLEITZAHLEN_SQL", ex);
                throw;
            }
            finally
            {
                // The command is closed on success and on failure, so the caller must not reuse it
                // afterwards.
                FIMANDatenbank.CloseDB(cmd);
            }

            return LBoo_Result;
        }
        #endregion DB_Bankleitzahl



        //DB_DoppelVorbuchen

        #region DB_DoppelVorbuchen

        private static bool Datenbank_TabellenCheck_DoppelVorbuchen(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            // Starts as true, so an existing table counts as success and nothing is created or
            // seeded. A format not listed in the switch also returns true without any action.
            bool LBoo_Result = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        if (FIMANDatenbank.TabelleExist("DoppelVorbuchen", LSQLServer) == false)
                        {
                            // Only the server path passes the Mandant. That path seeds a default
                            // row after creating the table. The compact path creates the table
                            // without that row.
                            LBoo_Result = Tabelle_DoppelVorbuchen_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer, LMandant);
                        }
                        break;

                    case DatenbankFormat.SQLCompact_5:
                        if (FIMANDatenbank.TabelleExist("DoppelVorbuchen", LSQLServer) == false)
                        {
                            // The compact branch opens its command through the SqlCe helper. Both
                            // helpers hand the command over to the creating method, which closes
                            // it.
                            LBoo_Result = Tabelle_DoppelVorbuchen_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }

                        break;
                }



            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_DoppelVorbuchen", ex);
                throw;
            }


            return LBoo_Result;
        }



        /// <summary>
        /// Checks for the table a second time before creating it. If the table already exists,
        /// nothing runs and the method returns false.
        /// </summary>
        private static bool Tabelle_DoppelVorbuchen_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {

            bool LBoo_Result = false;

            try
            {
                if (FIMANDatenbank.TabelleExist("DoppelVorbuchen", LSQLServer) == false)
                {
                    cmd.CommandText = SQL_Text_DoppelVorbuchen(LSQLServer);
                    cmd.ExecuteNonQuery();
                    LBoo_Result = true;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_DoppelVorbuchen_SqlCe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return LBoo_Result;
        }


        /// <summary>
        /// One column list serves all three formats because it only uses types that exist in both
        /// editions: NVARCHAR, INT, FLOAT and DATETIME. Every column except NR is NOT NULL, so
        /// inserts must supply a value for each one.
        /// </summary>
        private static string SQL_Text_DoppelVorbuchen(SQLDatenbank LSQLServer)
        {
            string LStr_SQL = null;

            LStr_SQL = "CREATE TABLE [DoppelVorbuchen] ";


            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                case DatenbankFormat.SQLCompact_5:
                    // The template has eight debit and eight credit slots for accounts (Konto_*)
                    // and for amounts (Betrag_*). Slots 5 to 8 come after the tax and
                    // classification columns, so their position does not follow their number.
                    LStr_SQL = LStr_SQL + $"(NR                          INT IDENTITY(1,1) PRIMARY KEY Not NULL,";
                    LStr_SQL = LStr_SQL + $"Bezeichnung                  NVARCHAR(250) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Datum                        DATETIME NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Konto_Soll1                  NVARCHAR(15) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Konto_Soll2                  NVARCHAR(15) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Konto_Soll3                  NVARCHAR(15) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Konto_Soll4                  NVARCHAR(15) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Konto_Haben1                 NVARCHAR(15) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Konto_Haben2                 NVARCHAR(15) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Konto_Haben3                 NVARCHAR(15) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Konto_Haben4                 NVARCHAR(15) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Kategorie_Soll               INT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Kategorie_Haben              INT NOT NULL,";

                    // The amounts are stored as FLOAT, which is binary floating point. For
                    // example, 0.1 + 0.2 read back from these columns does not compare equal to
                    // 0.3.
                    LStr_SQL = LStr_SQL + $"Betrag_Soll1                 FLOAT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Betrag_Soll2                 FLOAT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Betrag_Soll3                 FLOAT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Betrag_Soll4                 FLOAT NOT NULL,";

                    LStr_SQL = LStr_SQL + $"Betrag_Haben1                FLOAT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Betrag_Haben2                FLOAT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Betrag_Haben3                FLOAT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Betrag_Haben4                FLOAT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Text1                        NVARCHAR(250) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Text2                        NVARCHAR(250) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Text31                       NVARCHAR(250) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Text32                       NVARCHAR(250) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Text33                       NVARCHAR(250) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Text34                       NVARCHAR(250) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Kontenart_Gliederung_Einfach INT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Steuerkennung                INT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Kontenart_Gliederung_Komplex INT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Konto_Soll5                  NVARCHAR(15) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Konto_Soll6                  NVARCHAR(15) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Konto_Soll7                  NVARCHAR(15) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Konto_Soll8                  NVARCHAR(15) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Konto_Haben5                 NVARCHAR(15) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Konto_Haben6                 NVARCHAR(15) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Konto_Haben7                 NVARCHAR(15) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Konto_Haben8                 NVARCHAR(15) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Betrag_Soll5                 FLOAT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Betrag_Soll6                 FLOAT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Betrag_Soll7                 FLOAT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Betrag_Soll8                 FLOAT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Betrag_Haben5                FLOAT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Betrag_Haben6                FLOAT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Betrag_Haben7                FLOAT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Betrag_Haben8                FLOAT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Text35                       NVARCHAR(250) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Text36                       NVARCHAR(250) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Text37                       NVARCHAR(250) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Text38                       NVARCHAR(250) NOT NULL,";
                    // WAEHRUNG holds up to three characters.
                    LStr_SQL = LStr_SQL + $"WAEHRUNG                     NVARCHAR(3) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Adresse_Schluessel           INT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Steuerrelevanz               INT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"SteuerrelevanzKategorie      NVARCHAR(250) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"Mwst                         INT NOT NULL)";
                    break;

            }
            return LStr_SQL;
        }


        /// <summary>
        /// Inserts a single template whose Text1 and Bezeichnung are "- keine -". Every other field
        /// keeps whatever default FIMANDoppelVorbuchen gives it. Because of the NOT NULL columns
        /// above, those defaults must be non-null.
        /// </summary>
        private static void DoppelVorbuchungen_GrundFestlegen(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                FIMANDoppelVorbuchen LDoppelVorbuch = new FIMANDoppelVorbuchen();

                LDoppelVorbuch.Text1 = "- keine -";
                LDoppelVorbuch.Bezeichnung = "- keine -";


                // The insert goes through LSQLServer and LMandant rather than the command that
                // created the table. It therefore runs while the creating command has not yet been
                // closed.
                LDoppelVorbuch.Add(LSQLServer, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "DoppelVorbuchungen_GrundFestlegen", ex);
                throw;
            }
        }


        private static bool Tabelle_DoppelVorbuchen_SQL(SqlCommand cmd, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            bool LBoo_Result = false;

            try
            {
                cmd.CommandText = SQL_Text_DoppelVorbuchen(LSQLServer);
                cmd.ExecuteNonQuery();
                LBoo_Result = true;

                // Seeding happens only after the CREATE has succeeded. If seeding fails, the
                // exception propagates even though the table now exists. On the next check
                // TabelleExist is true, so the seed row is never retried.
                DoppelVorbuchungen_GrundFestlegen(LSQLServer, LMandant);

            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_DoppelVorbuchen_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return LBoo_Result;
        }
        #endregion DB_DoppelVorbuchen


        //DB TERMIN

        #region DB_TERMIN


        private static bool Datenbank_TabellenCheck_Termin(SQLDatenbank LSQLServer)
        {

            // Starts as true, so an existing TERMIN table counts as success without any work.
            bool LBoo_Result = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        if (FIMANDatenbank.TabelleExist("TERMIN", LSQLServer) == false)
                        {
                            LBoo_Result = Tabelle_Termin_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }
                        break;

                    case DatenbankFormat.SQLCompact_5:
                        if (FIMANDatenbank.TabelleExist("TERMIN", LSQLServer) == false)
                        {
                            LBoo_Result = Tabelle_Termin_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_Termin", ex);
                throw;
            }


            return LBoo_Result;
        }

        /// <summary>
        /// Builds the statement with SQL_Text_Termin, executes it, and closes the command in every
        /// case. Errors are logged and rethrown, not turned into false.
        /// </summary>
        private static bool Tabelle_Termin_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {

            bool LBoo_Result = false;

            try
            {
                cmd.CommandText = SQL_Text_Termin(LSQLServer);
                cmd.ExecuteNonQuery();
                LBoo_Result = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Termin_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return LBoo_Result;
        }
        #endregion DB_TERMIN


        /// <summary>
        /// Makes sure the table has an integer column with the given name. If the column exists, it
        /// is recorded through DB_DatenbankTest_Feld_Aufnahme and the method returns true. If not,
        /// the column is added and true is returned. Failures are logged and rethrown.
        /// LBoo_TimeOut_pruefen is not read here.
        /// </summary>
        private static bool DB_DatenbankAnlegen_Testen_Feld_Boolean(string LStr_Tabelle, string LStr_FeldName, SQLDatenbank LSQLServer, bool LBoo_TimeOut_pruefen)
        {
            bool LBoo_Result = false;



            if (FieldExist(LStr_Tabelle, LStr_FeldName, LSQLServer) == true)
            {
                // Only columns that already existed are passed to DB_DatenbankTest_Feld_Aufnahme.
                // A column created by this call is not.
                DB_DatenbankTest_Feld_Aufnahme(LStr_Tabelle, LStr_FeldName);
                LBoo_Result = true;
            }
            else
            {
                LBoo_Result = false;


                System.Data.Common.DbConnection cnn = FIMANDatenbank.GetConnection(LSQLServer);
                bool LBoo_conOpen = false;
                try
                {
                    string LStr_SQL = "";

                    switch (LSQLServer.SQLDatenbankFormat)
                    {
                        case DatenbankFormat.SQL2005Express_1:
                        case DatenbankFormat.SQL2005Server_2:

                            // The table and column names are placed into the statement text
                            // exactly as given, so they must be valid identifiers for the target
                            // edition. The new column is INT without NOT NULL, so rows that
                            // already exist get NULL in it.
                            LStr_SQL = "ALTER TABLE " + LStr_Tabelle + " ADD " + LStr_FeldName + " INT";
                            break;

                        // The compact statement is identical to the server one. If the format
                        // matches neither case, LStr_SQL stays empty and ExecuteNonQuery receives
                        // an empty command text.
                        case DatenbankFormat.SQLCompact_5:
                            LStr_SQL = "ALTER TABLE " + LStr_Tabelle + " ADD " + LStr_FeldName + " INT";
                            break;
                    }

                    System.Data.Common.DbCommand cmd;

                    // The value conOpen returns is kept and passed to conClose in the finally
                    // block, so the connection is handled there whether or not the ALTER succeeds.
                    LBoo_conOpen = FIMANDatenbank.conOpen(cnn);
                    
                    // The command comes from the factory for the current format and is bound to
                    // the connection opened above, not to a connection of its own.
                    using (cmd = FIMANDatenbank.Command(LSQLServer))
                    {
                        cmd.Connection = cnn;
                        cmd.CommandText = LStr_SQL;
                        cmd.ExecuteNonQuery();
                    }

                    LBoo_Result = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "DB_DatenbankAnlegen_Testen_Feld_Boolean", ex);

                    LBoo_Result = false;
                    throw;

                }
                finally
                {
                    FIMANDatenbank.conClose(LBoo_conOpen, cnn);

                }
            }
            return LBoo_Result;
        }


        #region DB_BENUTZER

        //USER

        #region FiBuUSER

        private static bool Datenbank_TabellenCheck_FiBuUSER(SQLDatenbank LSQLServer)
        {
           
            // Starts as true, so an existing FiBuUSER table is treated as success and the check
            // can run on every start.
            bool LBoo_Result = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        if (FIMANDatenbank.TabelleExist("FiBuUSER", LSQLServer) == false)
                        {
                            LBoo_Result = Tabelle_FiBuUSER_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }
                        break;

                    case DatenbankFormat.SQLCompact_5:
                        if (FIMANDatenbank.TabelleExist("FiBuUSER", LSQLServer) == false)
                        {
                            LBoo_Result = Tabelle_FiBuUSER_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_FiBuUSER", ex);
                throw;
            }

            return LBoo_Result;
        }


        /// <summary>
        /// Builds the CREATE TABLE for users. Each us_* permission column is a NOT NULL integer, so
        /// an insert must give a value for every permission. For any format other than the three
        /// handled, only the prefix is returned.
        /// </summary>
        private static string SQL_Text_USER(SQLDatenbank LSQLServer)
        {
            string LStr_SQL = "CREATE TABLE FiBuUSER ";

            if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.SQLCompact_5)
            {
                LStr_SQL = LStr_SQL + "(us_NR                    INT IDENTITY(1,1) PRIMARY KEY Not NULL,";
                LStr_SQL = LStr_SQL + "us_BENUTZERNAME           NVARCHAR(80) Not NULL,";
                LStr_SQL = LStr_SQL + "us_VOLLSTAENDIGER_NAME    NVARCHAR(80) Not NULL,";
                LStr_SQL = LStr_SQL + "us_BESCHREIBUNG           NVARCHAR(80) Not NULL," ;
                // us_KENNWORT holds at most 15 characters in both editions.
                LStr_SQL = LStr_SQL + "us_KENNWORT               NVARCHAR(15) Not NULL," ;
                LStr_SQL = LStr_SQL + "us_BUCHEN                 Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_INTERNET               Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_SALDEN                 Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_KONTENPLAN             Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_KONTOAUSZUG            Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_EINSTELLUNGEN          Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_DRUCKEN                Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_GRAFIKEN               Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_AUSWERTUNGEN           Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_CODEWORT               Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_SBK                    Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_RECHNUNGEN             Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_ARTIKEL                Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_TERMINE                Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_DATENSICHERUNG         Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_STAMMDATEN             Integer Not NULL," ;
                // Column names such as us_STEUERSÄTZE, us_ÜBERWEISUNGEN and us_AKTIENÜBERSICHT
                // contain umlauts. Queries have to spell them exactly the same way.
                LStr_SQL = LStr_SQL + "us_STEUERSÄTZE            Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_BILANZGLIEDERUNG       Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_EXPORT                 Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_KASSENBUCH             Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_TABELLE                Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_ADRESSEN               Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_ÜBERWEISUNGEN          Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_PROJEKTE               Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_BILANZ_KENNZAHLEN      Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_KONTOKORRENT           Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_FREISTELLUNGEN         Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_VERSICHERUNG           Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_ZEITSCHRIFTEN          Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_PARAMETER              Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_AFA                    Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_VORBUCHUNGEN           Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_OP                     Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_DAUERBUCHUNGEN         Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_AKTIENKURSE            Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_AKTIENDEPOT            Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_AKTIENÜBERSICHT        Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_DRUCKFORMULARE         Integer Not NULL," ;
                LStr_SQL = LStr_SQL + "us_IMMOBILIEN             Integer Not NULL," ;

                // In the compact edition us_Timestamp is a nullable DATETIME. In the server branch
                // below it is TIMESTAMP, which SQL Server fills in by itself as a row version and
                // not as a date. The column therefore holds different kinds of values depending on
                // the edition.
                LStr_SQL = LStr_SQL + "us_Timestamp              DATETIME,";
                LStr_SQL = LStr_SQL + "us_DATUM_LETZTE_AENDERUNG DATETIME Not NULL)";
            }
            else if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.SQL2005Express_1 || LSQLServer.SQLDatenbankFormat == DatenbankFormat.SQL2005Server_2)
            {
                // The server branch lists the same columns in the same order as the compact
                // branch, using VARCHAR and INT in place of NVARCHAR and Integer.
                LStr_SQL = LStr_SQL + "(us_NR INT IDENTITY(1,1) PRIMARY KEY  Not NULL," ;
                LStr_SQL = LStr_SQL + "us_BENUTZERNAME           VARCHAR(80) Not NULL,";
                LStr_SQL = LStr_SQL + "us_VOLLSTAENDIGER_NAME    VARCHAR(80) Not NULL," ;
                LStr_SQL = LStr_SQL + "us_BESCHREIBUNG           VARCHAR(80) Not NULL," ;
                LStr_SQL = LStr_SQL + "us_KENNWORT               VARCHAR(15) Not NULL," ;
                LStr_SQL = LStr_SQL + "us_BUCHEN                 INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_INTERNET               INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_SALDEN                 INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_KONTENPLAN             INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_KONTOAUSZUG            INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_EINSTELLUNGEN          INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_DRUCKEN                INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_GRAFIKEN               INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_AUSWERTUNGEN           INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_CODEWORT               INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_SBK                    INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_RECHNUNGEN             INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_ARTIKEL                INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_TERMINE                INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_DATENSICHERUNG         INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_STAMMDATEN             INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_STEUERSÄTZE            INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_BILANZGLIEDERUNG       INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_EXPORT                 INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_KASSENBUCH             INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_TABELLE                INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_ADRESSEN               INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_ÜBERWEISUNGEN          INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_PROJEKTE               INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_BILANZ_KENNZAHLEN      INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_KONTOKORRENT           INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_FREISTELLUNGEN         INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_VERSICHERUNG           INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_ZEITSCHRIFTEN          INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_PARAMETER              INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_AFA                    INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_VORBUCHUNGEN           INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_OP                     INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_DAUERBUCHUNGEN         INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_AKTIENKURSE            INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_AKTIENDEPOT            INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_AKTIENÜBERSICHT        INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_DRUCKFORMULARE         INT Not NULL," ;
                LStr_SQL = LStr_SQL + "us_IMMOBILIEN             INT Not NULL," ;
                // A TIMESTAMP column cannot be written by an INSERT or UPDATE on SQL Server, so
                // server inserts must leave us_Timestamp out.
                LStr_SQL= LStr_SQL + "us_Timestamp              TIMESTAMP,";
                LStr_SQL = LStr_SQL + "us_DATUM_LETZTE_AENDERUNG DATETIME Not NULL)";
            }
            return LStr_SQL;
        }



        /// <summary>
        /// Creates FiBuUSER on an open server command without checking whether it exists, so the
        /// caller must check first. The command is closed afterwards in every case.
        /// </summary>
        private static bool Tabelle_FiBuUSER_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool LBoo_Result = false;


            try
            {
                cmd.CommandText = SQL_Text_USER(LSQLServer);
                cmd.ExecuteNonQuery();
                LBoo_Result = true;

            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FiBuUSER_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return LBoo_Result;
        }
        #endregion FiBuUSER

        #endregion DB_BENUTZER

        #region DB_Berichte 



        /// <summary>
        /// Creates the BERICHTE table, which holds property reports, if it is missing. It returns
        /// true when the table already exists or was created. A failure is logged and rethrown.
        /// </summary>
        private static bool Datenbank_TabellenCheck_ImmobilienBERICHTE(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            
            bool LBoo_Result = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {                
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        if (FIMANDatenbank.TabelleExist("BERICHTE", LSQLServer) == false)
                        {
                            LBoo_Result = Tabelle_ImmobilienBERICHTE_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer, LMandant);
                        }
                        break;

                    case DatenbankFormat.SQLCompact_5:
                        if (FIMANDatenbank.TabelleExist("BERICHTE", LSQLServer) == false)
                        {
                            LBoo_Result = Tabelle_ImmobilienBERICHTE_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_BERICHTE", ex);
                throw;
            }

            return LBoo_Result;
        }


        /// <summary>
        /// Same procedure as the property reports, but for FuhrparkBERICHTE, the fleet reports. The
        /// log entry uses the same method name as the property check.
        /// </summary>
        private static bool Datenbank_TabellenCheck_FuhrparkBERICHTE(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            bool LBoo_Result = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        if (FIMANDatenbank.TabelleExist("FuhrparkBERICHTE", LSQLServer) == false)
                        {
                            LBoo_Result = Tabelle_FuhrparkBERICHTE_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer, LMandant);
                        }
                        break;

                    case DatenbankFormat.SQLCompact_5:
                        if (FIMANDatenbank.TabelleExist("FuhrparkBERICHTE", LSQLServer) == false)
                        {
                            LBoo_Result = Tabelle_FuhrparkBERICHTE_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_BERICHTE", ex);
                throw;
            }

            return LBoo_Result;
        }



        /// <summary>
        /// The report text is TEXT on the server and nTEXT in the compact edition, because the
        /// compact edition only offers the Unicode large-text type. BETREFF is limited to 40
        /// characters in both.
        /// </summary>
        private static string SQL_Text_Immobilien_BERICHTE(SQLDatenbank LSQLServer)
        {
            string LStr_SQL = null;

            LStr_SQL = "CREATE TABLE BERICHTE ";


            switch (LSQLServer.SQLDatenbankFormat)
            {

                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                    LStr_SQL = LStr_SQL + $"(NR INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    // NR_IMMOBILIE is a plain INT NOT NULL with no foreign key, so the database
                    // itself does not check that the property exists.
                    LStr_SQL = LStr_SQL + $"NR_IMMOBILIE                 INT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"BETREFF                      VARCHAR(40) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"DATUM                        DATETIME NOT NULL,";
                    LStr_SQL = LStr_SQL + $"BERICHT                      TEXT NOT NULL)";

                    break;

                case DatenbankFormat.SQLCompact_5:
                    LStr_SQL = LStr_SQL + $"(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    LStr_SQL = LStr_SQL + $"NR_IMMOBILIE                 INT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"BETREFF                      NVARCHAR(40) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"DATUM                        DATETIME NOT NULL,";
                    LStr_SQL = LStr_SQL + $"BERICHT                      nTEXT NOT NULL)";

                    break;
            }

            return LStr_SQL;
        }

        /// <summary>
        /// Identical layout to BERICHTE except that the link column is NR_Fuhrpark. It is also
        /// unchecked by the database.
        /// </summary>
        private static string SQL_Text_FuhrparkBERICHTE(SQLDatenbank LSQLServer)
        {
            string LStr_SQL = null;

            LStr_SQL = "CREATE TABLE FuhrparkBERICHTE ";


            switch (LSQLServer.SQLDatenbankFormat)
            {

                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                    LStr_SQL = LStr_SQL + $"(NR INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    LStr_SQL = LStr_SQL + $"NR_Fuhrpark                  INT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"BETREFF                      VARCHAR(40) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"DATUM                        DATETIME NOT NULL,";
                    LStr_SQL = LStr_SQL + $"BERICHT                      TEXT NOT NULL)";

                    break;

                case DatenbankFormat.SQLCompact_5:
                    LStr_SQL = LStr_SQL + $"(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    LStr_SQL = LStr_SQL + $"NR_Fuhrpark                  INT NOT NULL,";
                    LStr_SQL = LStr_SQL + $"BETREFF                      NVARCHAR(40) NOT NULL,";
                    LStr_SQL = LStr_SQL + $"DATUM                        DATETIME NOT NULL,";
                    LStr_SQL = LStr_SQL + $"BERICHT                      nTEXT NOT NULL)";

                    break;
            }

            return LStr_SQL;
        }

        private static bool Tabelle_ImmobilienBERICHTE_SQL(SqlCommand cmd, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            bool LBoo_Result = false;

            try
            {
                cmd.CommandText = SQL_Text_Immobilien_BERICHTE(LSQLServer);

                // The timeout is applied after the command text is set and before execution, so it
                // covers this CREATE. Only the server report methods shown here set it.
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                cmd.ExecuteNonQuery();
                LBoo_Result = true;

            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_BERICHTE_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return LBoo_Result;
        }

        private static bool Tabelle_FuhrparkBERICHTE_SQL(SqlCommand cmd, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            bool LBoo_Result = false;

            try
            {
                cmd.CommandText = SQL_Text_FuhrparkBERICHTE(LSQLServer);

                // The timeout is set from the Mandant before executing, the same as for the
                // property reports.
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                cmd.ExecuteNonQuery();
                LBoo_Result = true;

            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FuhrparkBERICHTE_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd);
            }

            return LBoo_Result;
        }
        #endregion DB_Berichte 

        #region DB_Ausgaben 

        #region DB_ImmobilienAUSGABEN 

        /// <summary>
        /// Creates AUSGABEN, the property expenses, if it is missing. An existing table returns
        /// true. Only the server path receives the Mandant.
        /// </summary>
        private static bool Datenbank_TabellenCheck_ImmobilienAUSGABEN(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool LBoo_Result = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {

                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        if (FIMANDatenbank.TabelleExist("AUSGABEN", LSQLServer) == false)
                        {
                            LBoo_Result = Tabelle_AUSGABEN_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer, LMandant);
                        }
                        break;

                    case DatenbankFormat.SQLCompact_5:
                        if (FIMANDatenbank.TabelleExist("AUSGABEN", LSQLServer) == false)
                        {
                            LBoo_Result = Tabelle_AUSGABEN_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_AUSGABEN", ex);
                throw;
            }

            return LBoo_Result;
        }
        #endregion DB_ImmobilienAUSGABEN 

        #region DB_FuhrparkAUSGABEN 

        /// <summary>
        /// Creates FuhrparkAusgaben if it is missing. Unlike the other server paths here that take
        /// the Mandant, the server creation call receives only the server settings.
        /// </summary>
        private static bool Datenbank_TabellenCheck_FuhrparkAUSGABEN(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            bool LBoo_Result = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {

                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        // The existence check uses the name FuhrparkAusgaben. Whether it matches
                        // the name inside the CREATE depends on the creating method.
                        if (FIMANDatenbank.TabelleExist("FuhrparkAusgaben", LSQLServer) == false)
                        {
                            LBoo_Result = Tabelle_FuhrparkAUSGABEN_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }
                        break;

                    case DatenbankFormat.SQLCompact_5:
                        if (FIMANDatenbank.TabelleExist("FuhrparkAusgaben", LSQLServer) == false)
                        {
                            LBoo_Result = Tabelle_FuhrparkAUSGABEN_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_FuhrparkAUSGABEN", ex);
                throw;
            }

            return LBoo_Result;
        }
        #endregion DB_FuhrparkAUSGABEN 
        #endregion DB_Ausgaben 
    }


}
