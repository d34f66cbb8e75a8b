using System;
using System.Data.Common;
using System.Data.SqlClient;
using System.Data.SqlServerCe;
using System.Windows.Forms;

namespace FIMAN
{
//------------------------------
public partial class FIMANCreateDatenbank
    {
//------------------------------
//------------------------------
private static bool DB_DatenbankAnlegen_TestFeldLaenge(string LStr_Tabelle, string LStr_FeldName, SQLDatenbank LSQLServer,int LInt_NeueLaenge, bool LBoo_TimeOut_pruefen)
    {
    // Stays false when the column does not exist or the format is not handled, so false means no
    // ALTER was run, not that an ALTER failed.
    bool LBoo_Return = false;

    // Checking first means a missing column is skipped without error instead of making ALTER
    // COLUMN fail on it.
    if (FieldExist(LStr_Tabelle, LStr_FeldName, LSQLServer) == true)
        {
        // Set only when the connection is opened, and handed to conClose in finally whether or not
        // the statement ran.
        bool Con_isOPEN = false;
        DbConnection Con_ST = FIMANDatenbank.GetConnection(LSQLServer);
        try
            {
            string Command_string = "";

            // Only the three listed formats get a statement. Any other format leaves
            // Command_string empty, so nothing is opened or executed.
            switch(LSQLServer.SQLDatenbankFormat)
                {
                case DatenbankFormat.SQL2000:
                case DatenbankFormat.SQL2005:
                    {
                    // Both server formats use the non-Unicode VARCHAR type. Table and column names
                    // are joined into the text as they are, so they must be plain identifiers.
                    Command_string = "ALTER TABLE " + LStr_Tabelle + " ALTER COLUMN " + LStr_FeldName + " VARCHAR(" + LInt_NeueLaenge.ToString() + ")";
                    break;
                    }
                case DatenbankFormat.SQLCompact_5:
                    {
                    // SQL Server Compact has no VARCHAR type, only the Unicode character types, so
                    // the embedded branch must use NVARCHAR.
                    Command_string = "ALTER TABLE " + LStr_Tabelle + " ALTER COLUMN " + LStr_FeldName + " NVARCHAR(" + LInt_NeueLaenge.ToString() + ")";
                    break;
                    }
                }

            // Opening the connection only here keeps formats without a statement from touching the
            // database.
            if (Command_string != "")
                {
                // The connection is opened before the command is created and bound, so the command
                // runs on an open connection.
                Con_isOPEN = FIMANDatenbank.conOpen(Con_ST);
                var cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.Connection = Con_ST;
                cmd.CommandText = Command_string;
                cmd.ExecuteNonQuery();
                // Set only after ExecuteNonQuery returns, so true means the server accepted the
                // new length.
                LBoo_Return = true;
                }
            }
        catch(Exception ex)
            {
            FIMANLogging.WriteErrorLog("ERROR" ,System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
            LBoo_Return = false;
            // The error is logged and then rethrown, so the false set above never reaches the
            // caller. Callers see the exception.
            throw;
            }
        finally
            {
            // Runs on success, on failure and when no statement was built, so the connection is
            // handed back on every path.
            FIMANDatenbank.conClose(Con_isOPEN , Con_ST);
            }
        }

        // Also reached, with false, when FieldExist found no such column.
        return LBoo_Return;
    }
    //---------------------------------------------



        //--------------------------------------------
        //--------------------------------------------
        //------------------------------  AKTIENIMPORT ---------------------------------------------
        //--------------------------------------------
        //--------------------------------------------
        //-----------------------------------
        // erstellen der Datenbank Tabellen
        //-----------------------------------
        private static bool Datenbank_TabellenCheck_AKTIENIMPORTkgv(SQLDatenbank LSQLServer, FIMANMandant LMandant)
            {
            // Starts as true, so a table that already exists, or a format with no case, counts as
            // success. Only the creating call can make it false.
            bool LBoo_Return = true;
            try
                {
                // Server and embedded formats open different kinds of commands, so each gets its
                // own creator method.
                switch (LSQLServer.SQLDatenbankFormat)
                    {
                    case DatenbankFormat.SQL2000:
                    case DatenbankFormat.SQL2005:
                        {
                        if (FIMANDatenbank.TabelleExist("AKTIENIMPORTkgv" , LSQLServer) == false)
                            {
                            // The SqlCommand comes straight from Datenbank_openSql and is passed
                            // in, so the creator works on the command it is given.
                            LBoo_Return = Tabelle_AKTIENIMPORTkgv_Sql(FIMANDatenbank.Datenbank_openSql(LSQLServer) , LSQLServer);
                            }

                        break;
                        }

                    case DatenbankFormat.SQLCompact_5:
                        {
                        if (FIMANDatenbank.TabelleExist("AKTIENIMPORTkgv", LSQLServer) == false)
                            {
                                // The SqlCe creator checks again for the table, so asking twice is
                                // harmless and an existing table gives false there instead of an
                                // error.
                                LBoo_Return = Tabelle_AKTIENIMPORTkgv_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            }
                        break;
                        }
                    }
                }
            catch (Exception ex)
                {
                FIMANLogging.WriteErrorLog("ERROR" ,System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                // Logs under this method's name and rethrows, so a failed creation stops the
                // caller's run.
                throw;
                }
            return LBoo_Return;
            }
        //----------------------------------
        private static string SQL_Text_AKTIENIMPORT(SQLDatenbank LSQLServer)
            {
            // The CREATE TABLE prefix is shared. Each format branch appends the column list,
            // including the closing bracket.
            string LStr_Return = null;
            //-----------------
            LStr_Return = "CREATE TABLE AKTIENIMPORT ";
            switch (LSQLServer.SQLDatenbankFormat)
                {
                case DatenbankFormat.SQL2000:
                case DatenbankFormat.SQL2005:
                    {
                        // NR is an identity key starting at 1 and counting up by 1, so inserts
                        // must leave it out.
                        LStr_Return = LStr_Return + "(NR INT IDENTITY(1,1) PRIMARY KEY  ,";
                        LStr_Return = LStr_Return + "AKTIENFIRMA      VARCHAR(40) ,";
                        LStr_Return = LStr_Return + "WKN              VARCHAR(40) ,";
                        LStr_Return = LStr_Return + "ISIN             VARCHAR(40) ,";
                        LStr_Return = LStr_Return + "KUERZEL          VARCHAR(40) ,";
                        LStr_Return = LStr_Return + "PROVIDER         VARCHAR(40) ,";
                        LStr_Return = LStr_Return + "INFO             VARCHAR(40) ,";
                        LStr_Return = LStr_Return + "KURS             FLOAT ,";
                        LStr_Return = LStr_Return + "KURSDATUM        DATETIME,";
                        // DATUM is a FLOAT column next to the DATETIME column KURSDATUM. Code that
                        // writes or reads it has to keep to the number form the program uses.
                        LStr_Return = LStr_Return + "DATUM            FLOAT,";
                        LStr_Return = LStr_Return + "ERSATZ1          VARCHAR(40) ,";
                        LStr_Return = LStr_Return + "ERSATZ2          VARCHAR(40) ,";
                        LStr_Return = LStr_Return + "UMSATZ           FLOAT ,";
                        LStr_Return = LStr_Return + "SPLITTINGFAKTOR  FLOAT ,";
                        LStr_Return = LStr_Return + "EUROFAKTOR       FLOAT ,";
                        LStr_Return = LStr_Return + "KURSOPEN         FLOAT ,";
                        LStr_Return = LStr_Return + "KURSHIGH         FLOAT ,";
                        LStr_Return = LStr_Return + "KURSLOW          FLOAT )";
                        break;
                    }

                case DatenbankFormat.SQLCompact_5:
                    {
                        // Same columns and order as the server branch, with nVARCHAR because the
                        // embedded database has no VARCHAR.
                        LStr_Return = LStr_Return + "(NR INT IDENTITY(1,1) PRIMARY KEY  ,";
                        LStr_Return = LStr_Return + "AKTIENFIRMA      nVARCHAR(40) ,";
                        LStr_Return = LStr_Return + "WKN              nVARCHAR(40) ,";
                        LStr_Return = LStr_Return + "ISIN             nVARCHAR(40) ,";
                        LStr_Return = LStr_Return + "KUERZEL          nVARCHAR(40) ,";
                        LStr_Return = LStr_Return + "PROVIDER         nVARCHAR(40) ,";
                        LStr_Return = LStr_Return + "INFO             nVARCHAR(40) ,";
                        LStr_Return = LStr_Return + "KURS             FLOAT ,";
                        LStr_Return = LStr_Return + "KURSDATUM        DATETIME,";
                        LStr_Return = LStr_Return + "DATUM            FLOAT,";
                        LStr_Return = LStr_Return + "ERSATZ1          nVARCHAR(40) ,";
                        LStr_Return = LStr_Return + "ERSATZ2          nVARCHAR(40) ,";
                        LStr_Return = LStr_Return + "UMSATZ           FLOAT ,";
                        LStr_Return = LStr_Return + "SPLITTINGFAKTOR  FLOAT ,";
                        LStr_Return = LStr_Return + "EUROFAKTOR       FLOAT ,";
                        LStr_Return = LStr_Return + "KURSOPEN         FLOAT ,";
                        LStr_Return = LStr_Return + "KURSHIGH         FLOAT ,";
                        LStr_Return = LStr_Return + "KURSLOW          FLOAT )";
                        break;
                    }
                }
            return LStr_Return;
            }
        //----------------------------------
        private static bool Tabelle_AKTIENIMPORT_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer , FIMANMandant LMandant)
            {
            // Returns false, not an error, when AKTIENIMPORT already exists. Callers cannot tell
            // that apart from a table that was not created.
            bool            LBoo_Return = false;
            if (FIMANDatenbank.TabelleExist("AKTIENIMPORT", LSQLServer) == false)
                {
                try
                    {
                    // The text comes from SQL_Text_AKTIENIMPORT, so the column list stays the same
                    // as for the server.
                    cmd.CommandText = SQL_Text_AKTIENIMPORT(LSQLServer);
                    cmd.ExecuteNonQuery();
                    LBoo_Return = true;
                    }
                catch (Exception ex)
                    {
                    FIMANLogging.WriteErrorLog("ERROR" ,System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                    throw;
                    }
                finally
                    {
                    FIMANDatenbank.CloseDB(cmd);
                    }
                }
            return LBoo_Return;
            }
        //----------------------------------
        private static bool Tabelle_AKTIENIMPORTkgv_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer )
            {
            // False when the table already exists, because the statement is then skipped.
            bool     LBoo_Return = false;
            if (FIMANDatenbank.TabelleExist("AKTIENIMPORTkgv", LSQLServer) == false)
                {
                try
                    {
                    // SQL_Text_AKTIENIMPORTkgv builds the statement for the current format, so
                    // this method only runs it.
                    cmd.CommandText = SQL_Text_AKTIENIMPORTkgv(LSQLServer);
                    cmd.ExecuteNonQuery();
                    LBoo_Return = true;
                    }
                catch (Exception ex)
                    {
                    FIMANLogging.WriteErrorLog("ERROR" ,System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                    throw;
                    }
                finally
                    {
                    FIMANDatenbank.CloseDB(cmd);
                    }
                }
            else
                {
                FIMANDatenbank.CloseDB(cmd);
                }
            return LBoo_Return;
            }

        //------------------------------ Banking Kontoauszug ---------------------------------------------
        //-----------------------------------
        // erstellen der Datenbank Tabellen
        //-----------------------------------
        private static bool Datenbank_TabellenCheck_BankingKontoauszug(SQLDatenbank LSQLServer)
            {
            // True unless the creator is called and returns false. An existing table or an unknown
            // format counts as success.
            bool LBoo_Return = true;
            try
                {
                switch (LSQLServer.SQLDatenbankFormat)
                    {
                    case DatenbankFormat.SQL2000:
                    case DatenbankFormat.SQL2005:
                        {
                        if (FIMANDatenbank.TabelleExist("BankingKontoauszug" , LSQLServer) == false)
                            {
                            // The command comes from Datenbank_openSql and is only used for this
                            // one statement.
                            LBoo_Return = Tabelle_BankingKontoauszug_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer) , LSQLServer);
                            }

                        break;
                        }

                    case DatenbankFormat.SQLCompact_5:
                        {
                        if (FIMANDatenbank.TabelleExist("BankingKontoauszug", LSQLServer) == false)
                            {
                                // The command from Datenbank_openSqlCe is given to CloseDB inside
                                // the creator, so it is not used again here.
                                LBoo_Return = Tabelle_BankingKontoauszug_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            }
                        break;
                        }
                    }
                }
            catch (Exception ex)
                {
                FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name , ex);
                throw;
                }
            return LBoo_Return;
            }
        //----------------------------------
        //----------------------------------
        private static bool Tabelle_BankingKontoauszug_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
            {
            // Unlike the AKTIENIMPORT creators, this one does not check for the table again. The
            // caller's TabelleExist check is the only guard.
            bool     LBoo_Return = false;
            try
                {
                cmd.CommandText = SQL_Text_BankingKontoauszug(LSQLServer);
                cmd.ExecuteNonQuery();
                LBoo_Return = true;
                }
            catch (Exception ex)
                {
                FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                throw;
                }
            finally
                {
                // Runs on success and on failure, so the command handed in is finished with once
                // this method returns.
                FIMANDatenbank.CloseDB(cmd);
                }
            return LBoo_Return;
            }
        //------------------------------ RenteKategorien ---------------------------------------------
        //-----------------------------------
        // erstellen der Datenbank Tabellen
        //-----------------------------------
        private static bool Datenbank_TabellenCheck_RenteKategorien(SQLDatenbank LSQLServer)
            {
            // True unless the creator is called and returns false.
            bool LBoo_Return = true;
            try
                {
                switch (LSQLServer.SQLDatenbankFormat)
                    {
                    case DatenbankFormat.SQL2000:
                    case DatenbankFormat.SQL2005:
                        {
                        if (FIMANDatenbank.TabelleExist("RenteKategorien", LSQLServer) == false)
                            {
                            LBoo_Return = Tabelle_RenteKategorien_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                            }

                        break;
                        }

                    case DatenbankFormat.SQLCompact_5:
                        {
                        if (FIMANDatenbank.TabelleExist("RenteKategorien", LSQLServer) == false)
                            {
                                // The embedded creator for this table passes the command to
                                // CloseDB, so it is not used again here.
                                LBoo_Return = Tabelle_RenteKategorien_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            }
                        break;
                        }
                    }
                }
            catch (Exception ex)
                {
                FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                throw;
                }
            return LBoo_Return;
            }
        //----------------------------------
        private static bool Tabelle_RenteKategorien_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
            {
            // Only ExecuteNonQuery returning sets true. Any failure leaves by the rethrow.
            bool LBoo_Return = false;
            try
                {
                // Both creators for RenteKategorien share this text, so the server and embedded
                // tables get the same columns.
                cmd.CommandText = SQL_Text_Kategorien(LSQLServer);
                cmd.ExecuteNonQuery();
                LBoo_Return = true;
                }
            catch (Exception ex)
                {
                FIMANLogging.WriteErrorLog("ERROR" ,System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                throw;
                }
            finally
                {
                FIMANDatenbank.CloseDB(cmd);
                }
            return LBoo_Return;
            }
        //----------------------------------
        private static string SQL_Text_Kategorien(SQLDatenbank LSQLServer)
            {
            string LStr_Return = null;

            // The table name is in square brackets, which both SQL Server and SQL Server Compact
            // accept as a delimited identifier.
            LStr_Return = "CREATE TABLE [RenteKategorien] ";
            switch (LSQLServer.SQLDatenbankFormat)
                {
                case DatenbankFormat.SQL2000:
                case DatenbankFormat.SQL2005:
                    {
                        // All three columns are NOT NULL, so every insert must give Reihenfolge
                        // and Name. NR is filled by the identity.
                        LStr_Return = LStr_Return + "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                        LStr_Return = LStr_Return + "Reihenfolge                  INT NOT NULL,";
                        LStr_Return = LStr_Return + "Name                         NVARCHAR(250) NOT NULL)";
                        break;
                    }

                case DatenbankFormat.SQLCompact_5:
                    {
                        // Same text as the server branch, because NVARCHAR and INT IDENTITY are
                        // valid in both engines.
                        LStr_Return = LStr_Return + "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                        LStr_Return = LStr_Return + "Reihenfolge                  INT NOT NULL,";
                        LStr_Return = LStr_Return + "Name                         NVARCHAR(250) NOT NULL)";
                        break;
                    }
                }
            return LStr_Return;
            }
        //----------------------------------
        //----------------------------------
        private static bool Tabelle_RenteKategorien_SQL(SqlCommand MySQLDbCommand, SQLDatenbank LSQLServer)
            {
            // Same pattern as the SqlCe creator, but with the server command type.
            bool LBoo_Return = false;
            try
                {
                MySQLDbCommand.CommandText = SQL_Text_Kategorien(LSQLServer);
                MySQLDbCommand.ExecuteNonQuery();
                LBoo_Return = true;
                }
            catch (Exception ex)
                {
                FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                throw;
                }
            finally
                {
                FIMANDatenbank.CloseDB(MySQLDbCommand);
                }
            return LBoo_Return;
            }
        //------------------------------VERSICHERUNG---------------------------------------------
        //-----------------------------------
        // erstellen der Datenbank Tabellen
        //-----------------------------------
        private static bool Datenbank_TabellenCheck_Versicherung(SQLDatenbank LSQLServer)
                {
                // True unless creation is tried and fails. A table that already exists leaves it
                // true.
                bool LBoo_Return = true;
                try
                    {
                    switch (LSQLServer.SQLDatenbankFormat)
                        {
                        case DatenbankFormat.SQL2000:
                        case DatenbankFormat.SQL2005:
                            {
                            if (FIMANDatenbank.TabelleExist("Versicherung", LSQLServer) == false)
                                {
                                LBoo_Return = Tabelle_Versicherung_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                                }

                            break;
                            }

                        case DatenbankFormat.SQLCompact_5:
                            {
                            if (FIMANDatenbank.TabelleExist("Versicherung", LSQLServer) == false)
                                {
                                    LBoo_Return = Tabelle_Versicherung_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                                }
                            break;
                            }
                        }
                    }
                catch (Exception ex)
                    {
                    FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                    throw;
                    }
                return LBoo_Return;
                }
        //----------------------------------
        //----------------------------------
        private static bool Tabelle_Versicherung_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
            {
            // Nothing is checked here. The caller has already made sure the Versicherung table is
            // missing.
            bool     LBoo_Return = false;
            try
                {
                cmd.CommandText = SQL_Text_Versicherung(LSQLServer);
                cmd.ExecuteNonQuery();
                LBoo_Return = true;
                }
            catch (Exception ex)
                {
                FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                throw;
                }
            finally
                {
                // The command is passed to CloseDB on every path, including after an exception.
                FIMANDatenbank.CloseDB(cmd);
                }
            return LBoo_Return;
            }
        //----------------------------------
        //------------------------------ ZEITSCHRIFTEN-------------------------------------------
        //-----------------------------------
        // erstellen der Datenbank Tabellen
        //-----------------------------------
        private static bool Datenbank_TabellenCheck_Zeitschrift(SQLDatenbank LSQLServer)
            {
            // True unless creation is tried and fails.
            bool LBoo_Return = true;
            try
                {
                switch (LSQLServer.SQLDatenbankFormat)
                    {
                    case DatenbankFormat.SQL2000:
                    case DatenbankFormat.SQL2005:
                        {
                        if (FIMANDatenbank.TabelleExist("Zeitschrift", LSQLServer) == false)
                            {
                            LBoo_Return = Tabelle_Zeitschrift_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                            }

                        break;
                        }

                    case DatenbankFormat.SQLCompact_5:
                        {
                        if (FIMANDatenbank.TabelleExist("Zeitschrift", LSQLServer) == false)
                            {
                                LBoo_Return = Tabelle_Zeitschrift_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            }
                        break;
                        }
                    }
                }
            catch (Exception ex)
                {
                FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                throw;
                }
            return LBoo_Return;
            }
        //----------------------------------
        private static bool Tabelle_Zeitschrift_SqlCe(SqlCeCommand cmd , SQLDatenbank LSQLServer)
            {
            // Runs the statement from SQL_Text_Zeitschriften without checking for the table first.
            bool     LBoo_Return = false;
            try
                {
                cmd.CommandText = SQL_Text_Zeitschriften(LSQLServer);
                cmd.ExecuteNonQuery();
                LBoo_Return = true;
                }
            catch (Exception ex)
                {
                FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                throw;
                }
            finally
                {
                // The command is finished with here, whatever the outcome.
                FIMANDatenbank.CloseDB(cmd);
                }
            return LBoo_Return;
            }


        //------------------------------ Sparvertrag ---------------------------------------------
        //-----------------------------------
        // erstellen der Datenbank Tabellen
        //-----------------------------------
        private static bool Datenbank_TabellenCheck_Sparvertrag(SQLDatenbank LSQLServer)
            {
            // True unless creation is tried and fails.
            bool LBoo_Return = true;
            try
                {
                switch (LSQLServer.SQLDatenbankFormat)
                    {
                    case DatenbankFormat.SQL2000:
                    case DatenbankFormat.SQL2005:
                        {
                        if (FIMANDatenbank.TabelleExist("Sparvertrag", LSQLServer) == false)
                            {
                            LBoo_Return = Tabelle_Sparvertrag_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                            }

                        break;
                        }

                    case DatenbankFormat.SQLCompact_5:
                        {
                        if (FIMANDatenbank.TabelleExist("Sparvertrag", LSQLServer) == false)
                            {
                                LBoo_Return = Tabelle_Sparvertrag_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                            }
                        break;
                        }
                    }
                }
            catch (Exception ex)
                {
                FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                throw;
                }
            return LBoo_Return;
            }

        //----------------------------------
        private static bool Tabelle_Sparvertrag_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
             {
            // Statement text comes from SQL_Text_SparVertraege, so both engines get their schema
            // from one place.
            bool     LBoo_Return = false;
            try
                {
                cmd.CommandText = SQL_Text_SparVertraege(LSQLServer);
                cmd.ExecuteNonQuery();
                LBoo_Return = true;
                }
            catch (Exception ex)
                {
                FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
                throw;
                }
            finally
                {
                // The command is given to CloseDB on success and on failure alike.
                FIMANDatenbank.CloseDB(cmd);
                }
            return LBoo_Return;
            }

//------------------------------ EinkommensSpiegel ---------------------------------------------
//-----------------------------------
// erstellen der Datenbank Tabellen
//-----------------------------------
private static bool Datenbank_TabellenCheck_EinkommensSpiegel(SQLDatenbank LSQLServer)
    {
    // True unless creation is tried and fails. An existing EinkommensSpiegel table is left as it
    // is.
    bool LBoo_Return = true;

    try
        {
        switch (LSQLServer.SQLDatenbankFormat)
            {
            case DatenbankFormat.SQL2000:
            case DatenbankFormat.SQL2005:
                {
                if (FIMANDatenbank.TabelleExist("EinkommensSpiegel" , LSQLServer) == false)
                    {
                    LBoo_Return = Tabelle_EinkommensSpiegel_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer) , LSQLServer);
                    }

                break;
                }

            case DatenbankFormat.SQLCompact_5:
                {
                if (FIMANDatenbank.TabelleExist("EinkommensSpiegel", LSQLServer) == false)
                    {
                        LBoo_Return = Tabelle_EinkommensSpiegel_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                    }
                break;
                }
            }
        }
    catch (Exception ex)
        {
        FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
        throw;
        }

    return LBoo_Return;
    }
//----------------------------------
private static bool Tabelle_EinkommensSpiegel_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
    {
    // Only a completed ExecuteNonQuery sets true. Errors are logged and rethrown.
    bool     LBoo_Return = false;
    try
        {
        cmd.CommandText = SQL_Text_EinkommensSpiegel(LSQLServer);
        cmd.ExecuteNonQuery();
        LBoo_Return = true;
        }
    catch (Exception ex)
        {
        FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
        throw;
        }
    finally
        {
        // The command is finished with on every path.
        FIMANDatenbank.CloseDB(cmd);
        }
    return LBoo_Return;
    }
//----------------------------------
//----------------------------------
private static bool Tabelle_EinkommensSpiegel_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
    {
    // Also passes the server command to CloseDB, so both creators for this table end their command
    // the same way.
    bool LBoo_Return = false;

    try
        {
        cmd.CommandText = SQL_Text_EinkommensSpiegel(LSQLServer);
        cmd.ExecuteNonQuery();
        LBoo_Return = true;
        }
    catch (Exception ex)
        {
        FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
        throw;
        }
    finally
        {
        // Runs after the rethrow too, so the command is ended even when CREATE TABLE fails.
        FIMANDatenbank.CloseDB(cmd);
        }

    return LBoo_Return;
    }
//-----------------------
private static string SQL_Text_EinkommensSpiegel(SQLDatenbank LSQLServer)
    {
    string LStr_Return = null;

    LStr_Return = "CREATE TABLE [EinkommensSpiegel] ";
    // One shared branch serves all three formats, because every type used (INT IDENTITY, FLOAT,
    // NVARCHAR) exists in both engines.
    switch (LSQLServer.SQLDatenbankFormat)
        {
        case DatenbankFormat.SQL2000:
        case DatenbankFormat.SQL2005:
        case DatenbankFormat.SQLCompact_5:
        {
            // Every column is NOT NULL, so an insert must give all 26 values after NR, including
            // zeros for unused income or expense lines.
            LStr_Return = LStr_Return + "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
            LStr_Return = LStr_Return + "JAHR                         INT NOT NULL,";
            LStr_Return = LStr_Return + "EINKOMMENSTEUER              FLOAT NOT NULL,";
            LStr_Return = LStr_Return + "KIRCHENSTEUER                FLOAT NOT NULL,";
            LStr_Return = LStr_Return + "SOLI                         FLOAT NOT NULL,";
            LStr_Return = LStr_Return + "EINKOMMEN_LANDFORST          FLOAT NOT NULL,";
            LStr_Return = LStr_Return + "EINKOMMEN_GEWERBE            FLOAT NOT NULL,";
            LStr_Return = LStr_Return + "EINKOMMEN_SELBSTAENDIG       FLOAT NOT NULL,";
            LStr_Return = LStr_Return + "EINKOMMEN_NICHTSELBSTIG      FLOAT NOT NULL,";
            LStr_Return = LStr_Return + "EINKOMMEN_KAPITAL            FLOAT NOT NULL,";
            LStr_Return = LStr_Return + "EINKOMMEN_VERMIETUNG         FLOAT NOT NULL,";
            LStr_Return = LStr_Return + "EINKOMMEN_SONSTIGE           FLOAT NOT NULL,";
            LStr_Return = LStr_Return + "EINKOMMEN_GESAMT             FLOAT NOT NULL,";
            LStr_Return = LStr_Return + "WERBUNG_LANDFORST            FLOAT NOT NULL,";
            LStr_Return = LStr_Return + "WERBUNG_GEWERBE              FLOAT NOT NULL,";
            LStr_Return = LStr_Return + "WERBUNG_SELBSTAENDIG         FLOAT NOT NULL,";
            LStr_Return = LStr_Return + "WERBUNG_NICHTSELBSTIG        FLOAT NOT NULL,";
            LStr_Return = LStr_Return + "WERBUNG_KAPITAL              FLOAT NOT NULL,";
            LStr_Return = LStr_Return + "WERBUNG_VERMIETUNG           FLOAT NOT NULL,";
            LStr_Return = LStr_Return + "WERBUNG_SONSTIGE             FLOAT NOT NULL,";
            LStr_Return = LStr_Return + "WERBUNG_GESAMT               FLOAT NOT NULL,";
            LStr_Return = LStr_Return + "EINKOMMEN_VERSTEUERN         FLOAT NOT NULL,";
            LStr_Return = LStr_Return + "SONDERAUSGABEN               FLOAT NOT NULL,";
            LStr_Return = LStr_Return + "VORSORGE                     FLOAT NOT NULL,";
            // INFO is limited to 250 characters. Longer text makes the insert fail rather than
            // being cut short.
            LStr_Return = LStr_Return + "INFO                         NVARCHAR(250) NOT NULL,";
            // index1 and index2 are NOT NULL INT columns as well, so they need a value even when
            // not used.
            LStr_Return = LStr_Return + "index1                       INT NOT NULL,";
            LStr_Return = LStr_Return + "index2                       INT NOT NULL)";
            break;
        }
        }
    return LStr_Return;
    }
//-----------------------------

//------------------------------ AKTIENVOTUM ---------------------------------------------
//-----------------------------------
// erstellen der Datenbank Tabellen
//-----------------------------------
private static bool Datenbank_TabellenCheck_AKTIENVOTUM(SQLDatenbank LSQLServer)
    {
    // True unless creation is tried and fails.
    bool LBoo_Return = true;
    try
        {
        switch (LSQLServer.SQLDatenbankFormat)
            {
            case DatenbankFormat.SQL2000:
            case DatenbankFormat.SQL2005:
                {
                if (FIMANDatenbank.TabelleExist("AKTIENVOTUM" , LSQLServer) == false)
                    {
                    LBoo_Return = Tabelle_AKTIENVOTUM_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer) , LSQLServer);
                    }

                break;
                }

            case DatenbankFormat.SQLCompact_5:
                {
                if (FIMANDatenbank.TabelleExist("AKTIENVOTUM", LSQLServer) == false)
                    {
                        LBoo_Return = Tabelle_AKTIENVOTUM_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                    }
                break;
                }
            }
        }
    catch (Exception ex)
        {
        FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
        throw;
        }

    return LBoo_Return;
    }
    //-----------------
    //------------------------------ RENTENSIMULATION ---------------------------------------------
    //-----------------------------------
    // erstellen der Datenbank Tabellen
    //-----------------------------------
    private static bool Datenbank_TabellenCheck_Rentensimulation(SQLDatenbank LSQLServer)
        {
        // One constant feeds both existence checks, so the name checked cannot drift from branch
        // to branch.
        const string LStr_ClStr_Information = "Rentensimulation";
        // True unless the creator is called and returns false.
        bool LBoo_Return = true;
        try
            {
            switch (LSQLServer.SQLDatenbankFormat)
                {
                case DatenbankFormat.SQL2000:
                case DatenbankFormat.SQL2005:
                    {
                    if (FIMANDatenbank.TabelleExist(LStr_ClStr_Information, LSQLServer) == false)
                        {
                        LBoo_Return = Tabelle_Rentensimulation_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }

                    break;
                    }

                case DatenbankFormat.SQLCompact_5:
                    {
                    if (FIMANDatenbank.TabelleExist(LStr_ClStr_Information, LSQLServer) == false)
                        {
                            LBoo_Return = Tabelle_Rentensimulation_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                    break;
                    }
                }
            }
        catch (Exception ex)
            {
            FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
            throw;
            }
        return LBoo_Return;
        }
    //-----------------
    //------------------------------ Vorbuchen KI ---------------------------------------------
    //-----------------------------------
    // erstellen der Datenbank Tabellen
    //-----------------------------------
    private static bool Datenbank_TabellenCheck_VorbuchenKI(SQLDatenbank LSQLServer)
        {
        // One constant feeds both existence checks.
        const string LStr_ClStr_Information = "VorbuchenKI";
        // True unless creation is tried and fails.
        bool LBoo_Return = true;
        try
            {
            switch (LSQLServer.SQLDatenbankFormat)
                {
                case DatenbankFormat.SQL2000:
                case DatenbankFormat.SQL2005:
                    {
                    if (FIMANDatenbank.TabelleExist(LStr_ClStr_Information, LSQLServer) == false)
                        {
                        LBoo_Return = Tabelle_VorbuchenKI_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }

                    break;
                    }

                case DatenbankFormat.SQLCompact_5:
                    {
                    if (FIMANDatenbank.TabelleExist(LStr_ClStr_Information, LSQLServer) == false)
                        {
                            LBoo_Return = Tabelle_VorbuchenKI_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                    break;
                    }
                }
            }
        catch (Exception ex)
            {
            FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
            throw;
            }
        return LBoo_Return;
        }
    //-----------------
    //------------------------------ AktienKI ---------------------------------------------
    //-----------------------------------
    // erstellen der Datenbank Tabellen
    //-----------------------------------
    private static bool Datenbank_TabellenCheck_AktienKI(SQLDatenbank LSQLServer)
        {
        // One constant feeds both existence checks.
        const string LStr_ClStr_Information = "AktienKI";
        // True unless creation is tried and fails.
        bool LBoo_Return = true;
        try
            {
            switch (LSQLServer.SQLDatenbankFormat)
                {
                case DatenbankFormat.SQL2000:
                case DatenbankFormat.SQL2005:
                    {
                    if (FIMANDatenbank.TabelleExist(LStr_ClStr_Information, LSQLServer) == false)
                        {
                        LBoo_Return = Tabelle_AktienKI_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }

                    break;
                    }

                case DatenbankFormat.SQLCompact_5:
                    {
                    if (FIMANDatenbank.TabelleExist(LStr_ClStr_Information, LSQLServer) == false)
                        {
                            LBoo_Return = Tabelle_AktienKI_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                    break;
                    }
                }
            }
        catch (Exception ex)
            {
            FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
            throw;
            }
        return LBoo_Return;
        }
    //-----------------
    //------------------------------ KIAktivitaeten ---------------------------------------------
    //-----------------------------------
    // erstellen der Datenbank Tabellen
    //-----------------------------------
    private static bool Datenbank_TabellenCheck_KIAktivitaeten(SQLDatenbank LSQLServer)
        {
        // One constant feeds both existence checks.
        const string LStr_ClStr_Information = "KIAktivitaeten";
        // True unless creation is tried and fails.
        bool LBoo_Return = true;
        try
            {
            switch (LSQLServer.SQLDatenbankFormat)
                {
                case DatenbankFormat.SQL2000:
                case DatenbankFormat.SQL2005:
                    {
                    if (FIMANDatenbank.TabelleExist(LStr_ClStr_Information, LSQLServer) == false)
                        {
                        LBoo_Return = Tabelle_KIAktivitaeten_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }

                    break;
                    }

                case DatenbankFormat.SQLCompact_5:
                    {
                    if (FIMANDatenbank.TabelleExist(LStr_ClStr_Information, LSQLServer) == false)
                        {
                            LBoo_Return = Tabelle_KIAktivitaeten_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                    break;
                    }
                }
            }
        catch (Exception ex)
            {
            FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
            throw;
            }
        return LBoo_Return;
        }
    //-----------------

  //------------------------------ Kontenvergleich ---------------------------------------------
    //-----------------------------------
    // erstellen der Datenbank Tabellen
    //-----------------------------------
    private static bool Datenbank_TabellenCheck_Kontenvergleich(SQLDatenbank LSQLServer)
        {
        // One constant feeds both existence checks.
        const string LStr_ClStr_Information = "Kontenvergleich";
        // True unless creation is tried and fails.
        bool LBoo_Return = true;
        try
            {
            switch (LSQLServer.SQLDatenbankFormat)
                {
                case DatenbankFormat.SQL2000:
                case DatenbankFormat.SQL2005:
                    {
                    if (FIMANDatenbank.TabelleExist(LStr_ClStr_Information, LSQLServer) == false)
                        {
                        LBoo_Return = Tabelle_Kontenvergleich_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }

                    break;
                    }

                case DatenbankFormat.SQLCompact_5:
                    {
                    if (FIMANDatenbank.TabelleExist(LStr_ClStr_Information, LSQLServer) == false)
                        {
                            LBoo_Return = Tabelle_Kontenvergleich_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                    break;
                    }
                }
            }
        catch (Exception ex)
            {
            FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
            throw;
            }
        return LBoo_Return;
        }
    //-----------------
  //------------------------------ KontenvergleichZuweisung ---------------------------------------------
    //-----------------------------------
    // erstellen der Datenbank Tabellen
    //-----------------------------------
    private static bool Datenbank_TabellenCheck_KontenvergleichZuweisung(SQLDatenbank LSQLServer)
        {
        // The same name is used for the existence check here and for CREATE TABLE in
        // SQL_Text_KontenvergleichZuweisung, so a rename must change both.
        const string LStr_ClStr_Information = "KontenvergleichZuweisung";
        // True unless creation is tried and fails.
        bool LBoo_Return = true;
        try
            {
            switch (LSQLServer.SQLDatenbankFormat)
                {
                case DatenbankFormat.SQL2000:
                case DatenbankFormat.SQL2005:
                    {
                    if (FIMANDatenbank.TabelleExist(LStr_ClStr_Information, LSQLServer) == false)
                        {
                        LBoo_Return = Tabelle_KontenvergleichZuweisung_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }

                    break;
                    }

                case DatenbankFormat.SQLCompact_5:
                    {
                    if (FIMANDatenbank.TabelleExist(LStr_ClStr_Information, LSQLServer) == false)
                        {
                            LBoo_Return = Tabelle_KontenvergleichZuweisung_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                    break;
                    }
                }
            }
        catch (Exception ex)
            {
            FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
            throw;
            }
        return LBoo_Return;
        }
    //-----------------
//------------------------------ RenteVertrag ---------------------------------------------
    //-----------------------------------
    // erstellen der Datenbank Tabellen
    //-----------------------------------
    private static bool Datenbank_TabellenCheck_RenteVertrag(SQLDatenbank LSQLServer)
        {
        // True unless creation is tried and fails.
        bool LBoo_Return = true;
        try
            {
            switch (LSQLServer.SQLDatenbankFormat)
                {
                case DatenbankFormat.SQL2000:
                case DatenbankFormat.SQL2005:
                    {
                    if (FIMANDatenbank.TabelleExist("RenteVertrag", LSQLServer) == false)
                        {
                        LBoo_Return = Tabelle_RenteVertrag_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }

                    break;
                    }

                case DatenbankFormat.SQLCompact_5:
                    {
                    if (FIMANDatenbank.TabelleExist("RenteVertrag", LSQLServer) == false)
                        {
                            LBoo_Return = Tabelle_RenteVertrag_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                    break;
                    }
                }
            }
        catch (Exception ex)
            {
            FIMANLogging.WriteErrorLog("ERROR", System.Reflection.MethodBase.GetCurrentMethod().Name, ex);
            throw;
            }
        return LBoo_Return;
        }
    //-----------------
    //-----------------------

    //----------------------------------
    private static string SQL_Text_KontenvergleichZuweisung(SQLDatenbank LSQLServer)
        {
        // Holds only the CREATE TABLE prefix until a format branch appends the column list.
        string LStr_Return = null;

        LStr_Return = "CREATE TABLE [KontenvergleichZuweisung] ";
        switch (LSQLServer.SQLDatenbankFormat)
            {
            case DatenbankFormat.SQL2000:
            case DatenbankFormat.SQL2005:
                {
                LStr_Return = LStr_Return + "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                // KontenvergleichNr is a plain INT with no foreign key, so the link to a
                // Kontenvergleich row is kept only by the code that writes it.
                LStr_Return = LStr_Return + "KontenvergleichNr            INT NOT NULL,";
                // Account numbers are limited to 15 characters. Longer values make the insert
                // fail.
                LStr_Return = LStr_Return + "Kontonummer                  NVARCHAR(15) NOT NULL)";
                break;
                }

            case DatenbankFormat.SQLCompact_5:
                {
                // Same text as the server branch, because NVARCHAR and INT IDENTITY are valid in
                // both engines.
                LStr_Return = LStr_Return + "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                LStr_Return = LStr_Return + "KontenvergleichNr            INT NOT NULL,";
                LStr_Return = LStr_Return + "Kontonummer                  NVARCHAR(15) NOT NULL)";
                break;
                }
            }

        return LStr_Return;
        }
//--------------------------------


//------------------------------
}
}
