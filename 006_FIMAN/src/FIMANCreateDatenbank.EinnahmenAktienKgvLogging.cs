using System;
using System.Data.SqlClient;
using System.Data.SqlServerCe;
using System.Windows.Forms;



using System.Security;
using System.Security.Permissions;
using System.Security.Principal;

using ObteNix;




using FIMAN;
using System.Net.Http;
using Newtonsoft.Json.Linq;

namespace FIMAN
{
    public partial class FIMANCreateDatenbank
    {
        //##############################################################################################
        // FIMAN 23.5.0
        //##############################################################################################
        private static bool Tabelle_NEWS_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool b = false;
            if (FIMANDatenbank.TabelleExist("NEWS", LSQLServer) == false)
            {

                try
                {
                    cmd.CommandText = SQL_Text_NEWS(LSQLServer);
                    cmd.ExecuteNonQuery();
                    b = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_NEWS_SqlCe", ex);
                    // A bare throw keeps the original stack trace. Callers up the chain log the
                    // same exception again under their own names.
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd); // Datenbankverbindung wird geschlossen									
                }
            }
            return b;
        }
        /// <summary>
        /// Creates the RSS table on SQL Server Compact when it is missing. Returns false when it
        /// already exists.
        /// </summary>
        private static bool Tabelle_RSS_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool b = false;
            if (FIMANDatenbank.TabelleExist("RSS", LSQLServer) == false)
            {

                try
                {
                    cmd.CommandText = SQL_Text_RSS(LSQLServer);
                    cmd.ExecuteNonQuery();
                    b = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_RSS_SqlCe", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd); // Datenbankverbindung wird geschlossen									
                }
            }
            return b;
        }
        /// <summary>
        /// Full SQL server counterpart of the NEWS creator. The same SQL_Text_NEWS builder supplies
        /// the statement, chosen by LSQLServer's format.
        /// </summary>
        private static bool Tabelle_NEWS_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool b = false;
            if (FIMANDatenbank.TabelleExist("NEWS", LSQLServer) == false)
            {

                try
                {
                    cmd.CommandText = SQL_Text_NEWS(LSQLServer);
                    cmd.ExecuteNonQuery();
                    b = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_NEWS_SQL", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd); // Datenbankverbindung wird geschlossen									
                }
            }
            return b;
        }
        /// <summary>
        /// Full SQL server counterpart of the RSS creator, with the same return rule: true only
        /// when the table was created here.
        /// </summary>
        private static bool Tabelle_RSS_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool b = false;
            if (FIMANDatenbank.TabelleExist("RSS", LSQLServer) == false)
            {

                try
                {
                    cmd.CommandText = SQL_Text_RSS(LSQLServer);
                    cmd.ExecuteNonQuery();
                    b = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_RSS_SQL", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd); // Datenbankverbindung wird geschlossen									
                }
            }
            return b;
        }
        // Tabelle KursKategorien
        private static bool Tabelle_KursKategorien_SQL(SqlCommand cmd, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool b = false;

            if (FIMANDatenbank.TabelleExist("KursKategorien", LSQLServer) == false)
            {
                try
                {

                    cmd.CommandText = SQL_Text_KursKategorien(LSQLServer);

                    // The mandant's timeout is applied to the command after CommandText is set and
                    // before it runs. The CREATE statement therefore runs under that setting, not
                    // the command's default.
                    FIMANDatenbank.GetTimeout(cmd, LMandant);

                    cmd.ExecuteNonQuery();
                    b = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_KursKategorien_SQL", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd); // Datenbankverbindung wird geschlossen									
                }
            }
            return b;
        }
        /// <summary>
        /// Builds the CREATE TABLE statement for KursKategorien. Full SQL servers get VARCHAR and
        /// Compact gets nVARCHAR, because SQL Server Compact stores character data only in Unicode
        /// types. Only the three listed formats add column definitions.
        /// </summary>
        private static string SQL_Text_KursKategorien(SQLDatenbank LSQLServer)
        {
            string LSQLString = null;

            // The square brackets quote the table name. A rename must keep the name identical to
            // the string passed to TabelleExist.
            LSQLString = "CREATE TABLE [KursKategorien] ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLServer_2008:
                case DatenbankFormat.SQLServer_2014:
                    LSQLString += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    LSQLString += "NAME             VARCHAR(250) NOT NULL)";
                    break;
                case DatenbankFormat.SQLCompact_5:
                    LSQLString += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    LSQLString += "NAME             nVARCHAR(250) NOT NULL)";
                    break;
            }


            return LSQLString;
        }
        /// <summary>
        /// SQL Server Compact counterpart of the KursKategorien creator. LMandant is accepted but
        /// not used here, so the command keeps whatever timeout it already has.
        /// </summary>
        private static bool Tabelle_KursKategorien_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool b = false;
            if (FIMANDatenbank.TabelleExist("KursKategorien", LSQLServer) == false)
            {

                try
                {
                    cmd.CommandText = SQL_Text_KursKategorien(LSQLServer);
                    cmd.ExecuteNonQuery();
                    b = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_KursKategorien_SqlCe", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd); // Datenbankverbindung wird geschlossen									
                }
            }
            return b;
        }
        /// <summary>
        /// Ensures the KursKategorien table exists in the database described by LSQLServer. The
        /// result starts as true, so it stays true when the table already exists or the format
        /// matches no case. It becomes false only if a creator returns false.
        /// </summary>
        private static Boolean Datenbank_TabellenCheck_KursKategorien(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool b = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLServer_2008:
                    case DatenbankFormat.SQLServer_2014:
                        if (FIMANDatenbank.TabelleExist("KursKategorien", LSQLServer) == false)
                        {
                            // The table's existence is checked twice: here and again inside the
                            // creator. The creator still returns false if the table appeared
                            // between the two checks.
                            b = Tabelle_KursKategorien_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer, LMandant);
                        }
                        break;

                    case DatenbankFormat.SQLCompact_5:
                        if (FIMANDatenbank.TabelleExist("KursKategorien", LSQLServer) == false)
                        {
                            b = Tabelle_KursKategorien_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer, LMandant);
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_KursKategorien", ex); throw;
            }

            return b;
        }
        /// <summary>
        /// No existence check is made in this method. It relies on
        /// Datenbank_TabellenCheck_ImmobilienEINNAHMEN to call it only when EINNAHMEN is missing,
        /// so a direct call on an existing table throws.
        /// </summary>
        private static bool Tabelle_ImmobilienEINNAHMEN_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool b = false;

            try
            {
                cmd.CommandText = SQL_Text_Immobilien_EINNAHMEN(LSQLServer);
                cmd.ExecuteNonQuery();
                b = true;
            }
            catch (Exception ex)
            {
                // The log tag differs from the method name, so search logs for this tag rather
                // than for the method name.
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_EINNAHMEN_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd); // Datenbankverbindung wird geschlossen									
            }

            return b;
        }
        /// <summary>
        /// Like the EINNAHMEN creator, this method has no existence check. Only call it after
        /// TabelleExist("FuhrparkEINNAHMEN") returned false.
        /// </summary>
        private static bool Tabelle_FuhrparkEINNAHMEN_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool b = false;

            try
            {
                cmd.CommandText = SQL_Text_FuhrparkEINNAHMEN(LSQLServer);
                cmd.ExecuteNonQuery();
                b = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FuhrparkEINNAHMEN_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd); // Datenbankverbindung wird geschlossen									
            }

            return b;
        }
        //##############################################################################################
        // AKTIEN_KGV
        //##############################################################################################
        private static Boolean Datenbank_TabellenCheck_AKTIEN_KGV(SQLDatenbank LSQLServer)
        {
            bool b = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLServer_2008:
                    case DatenbankFormat.SQLServer_2014:
                        if (FIMANDatenbank.TabelleExist("AKTIEN_KGV", LSQLServer) == false)
                        {
                            b = Tabelle_AKTIEN_KGV_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }
                        break;

                    case DatenbankFormat.SQLCompact_5:
                        if (FIMANDatenbank.TabelleExist("AKTIEN_KGV", LSQLServer) == false)
                        {
                            b = Tabelle_AKTIEN_KGV_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_AKTIEN_KGV", ex); throw;
            }

            return b;
        }
        /// <summary>
        /// Builds the CREATE statement for AKTIEN_KGV. Every column is NOT NULL, so inserts must
        /// supply a value for each one, including the RESERVE columns. DATUM is a FLOAT here, not a
        /// DATETIME, so readers and writers must agree on that numeric form.
        /// </summary>
        private static string SQL_Text_AKTIEN_KGV(SQLDatenbank LSQLServer)
        {
            string LSQLString = null;

            LSQLString = "CREATE TABLE [AKTIEN_KGV] ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLServer_2008:
                case DatenbankFormat.SQLServer_2014:
                    LSQLString += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    LSQLString += "AKTIENFIRMA          VARCHAR(40) NOT NULL,";
                    LSQLString += "KGV                  FLOAT NOT NULL,";
                    LSQLString += "KCV                  FLOAT NOT NULL,";
                    LSQLString += "RENDITE              FLOAT NOT NULL,";
                    LSQLString += "GEWINN_WACHSTUM      FLOAT NOT NULL,";
                    LSQLString += "UMSATZ               FLOAT NOT NULL,";
                    LSQLString += "MARKTKAPITAL         FLOAT NOT NULL,";
                    LSQLString += "DATUM                FLOAT NOT NULL,";
                    LSQLString += "ZEITRAUM             VARCHAR(40) NOT NULL,";
                    LSQLString += "DIVIDENDE            FLOAT NOT NULL,";
                    LSQLString += "UMSATZWACHSTUM       FLOAT NOT NULL,";
                    LSQLString += "INFOS                VARCHAR(255) NOT NULL,";
                    LSQLString += "WKN                  VARCHAR(250) NOT NULL,";
                    LSQLString += "ISIN                 VARCHAR(250) NOT NULL,";
                    LSQLString += "KUERZEL              VARCHAR(250) NOT NULL,";
                    LSQLString += "PROVIDER             VARCHAR(255) NOT NULL,";
                    LSQLString += "RESERVE1             FLOAT NOT NULL,";
                    LSQLString += "RESERVE2             FLOAT NOT NULL,";
                    LSQLString += "RESERVE3             VARCHAR(40) NOT NULL,";
                    LSQLString += "RESERVE4             VARCHAR(40) NOT NULL)";
                    break;
                case DatenbankFormat.SQLCompact_5:
                    LSQLString += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    LSQLString += "AKTIENFIRMA          nVARCHAR(40) NOT NULL,";
                    LSQLString += "KGV                  FLOAT NOT NULL,";
                    LSQLString += "KCV                  FLOAT NOT NULL,";
                    LSQLString += "RENDITE              FLOAT NOT NULL,";
                    LSQLString += "GEWINN_WACHSTUM      FLOAT NOT NULL,";
                    LSQLString += "UMSATZ               FLOAT NOT NULL,";
                    LSQLString += "MARKTKAPITAL         FLOAT NOT NULL,";
                    LSQLString += "DATUM                FLOAT NOT NULL,";
                    LSQLString += "ZEITRAUM             nVARCHAR(40) NOT NULL,";
                    LSQLString += "DIVIDENDE            FLOAT NOT NULL,";
                    LSQLString += "UMSATZWACHSTUM       FLOAT NOT NULL,";
                    LSQLString += "INFOS                nVARCHAR(255) NOT NULL,";
                    LSQLString += "WKN                  nVARCHAR(250) NOT NULL,";
                    LSQLString += "ISIN                 nVARCHAR(250) NOT NULL,";
                    LSQLString += "KUERZEL              nVARCHAR(250) NOT NULL,";
                    LSQLString += "PROVIDER             nVARCHAR(255) NOT NULL,";
                    LSQLString += "RESERVE1             FLOAT NOT NULL,";
                    LSQLString += "RESERVE2             FLOAT NOT NULL,";
                    LSQLString += "RESERVE3             nVARCHAR(40) NOT NULL,";
                    LSQLString += "RESERVE4             nVARCHAR(40) NOT NULL)";
                    break;
            }


            return LSQLString;
        }

        /// <summary>
        /// Compact creator for AKTIEN_KGV. It returns false when the table already exists.
        /// </summary>
        private static bool Tabelle_AKTIEN_KGV_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool b = false;
            if (FIMANDatenbank.TabelleExist("AKTIEN_KGV", LSQLServer) == false)
            {

                try
                {
                    cmd.CommandText = SQL_Text_AKTIEN_KGV(LSQLServer);
                    cmd.ExecuteNonQuery();
                    b = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIEN_KGV_SqlCe", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd); // Datenbankverbindung wird geschlossen									
                }
            }
            return b;
        }
        /// <summary>
        /// Unlike the Compact creator, this method returns true when the table already exists. A
        /// caller therefore gets true whether the table was created or found.
        /// </summary>
        private static bool Tabelle_AKTIEN_KGV_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool b = false;
            if (FIMANDatenbank.TabelleExist("AKTIEN_KGV", LSQLServer) == false)
            {

                try
                {
                    cmd.CommandText = SQL_Text_AKTIEN_KGV(LSQLServer);
                    cmd.ExecuteNonQuery();
                    b = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIEN_KGV_SQL", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd); // Datenbankverbindung wird geschlossen									
                }
            }
            else
            {
                b = true;
            }

            return b;
        }

        /// <summary>
        /// Builds the CREATE statement for the rental income table. The table is named EINNAHMEN
        /// without brackets, and the existence checks use that exact name. Compact replaces TEXT
        /// with nTEXT and VARCHAR with NVARCHAR because it supports only Unicode character types.
        /// </summary>
        private static string SQL_Text_Immobilien_EINNAHMEN(SQLDatenbank LSQLServer)
        {
            string LSQLString = null;

            LSQLString = "CREATE TABLE EINNAHMEN ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLServer_2008:
                case DatenbankFormat.SQLServer_2014:
                    LSQLString += "(NR INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    LSQLString += "NR_IMMOBILIE                 INT NOT NULL,";
                    LSQLString += "MIETER                       VARCHAR(40) NOT NULL,";
                    LSQLString += "ANMERKUNGEN                  TEXT NOT NULL,";
                    LSQLString += "MIETFORDERUNG                FLOAT NOT NULL,";
                    LSQLString += "MIETEINGANG                  FLOAT NOT NULL,";
                    // The column name contains a non-ASCII letter. Queries must spell it the same
                    // way, and the statement text must reach the server as Unicode.
                    LSQLString += "MIETRÜCKSTAND                FLOAT NOT NULL,";
                    LSQLString += "DATUM_FORDERUNG              DATETIME NOT NULL,";
                    LSQLString += "DATUM_ZAHLUNGSEINGANG        DATETIME NOT NULL,";
                    LSQLString += "KONTO_SOLL                   VARCHAR(40) NOT NULL,";
                    LSQLString += "KONTO_HABEN                  VARCHAR(40) NOT NULL)";

                    break;
                case DatenbankFormat.SQLCompact_5:
                    LSQLString += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    LSQLString += "NR_IMMOBILIE                 INT NOT NULL,";
                    LSQLString += "MIETER                       NVARCHAR(40) NOT NULL,";
                    LSQLString += "ANMERKUNGEN                  nTEXT NOT NULL,";
                    LSQLString += "MIETFORDERUNG                FLOAT NOT NULL,";
                    LSQLString += "MIETEINGANG                  FLOAT NOT NULL,";
                    LSQLString += "MIETRÜCKSTAND                FLOAT NOT NULL,";
                    LSQLString += "DATUM_FORDERUNG              DATETIME NOT NULL,";
                    LSQLString += "DATUM_ZAHLUNGSEINGANG        DATETIME NOT NULL,";
                    LSQLString += "KONTO_SOLL                   NVARCHAR(40) NOT NULL,";
                    LSQLString += "KONTO_HABEN                  NVARCHAR(40) NOT NULL)";
                    break;
            }



            return LSQLString;
        }
        // FuhrparkEINNAHMEN
        private static string SQL_Text_FuhrparkEINNAHMEN(SQLDatenbank LSQLServer)
        {
            string LSQLString = null;

            LSQLString = "CREATE TABLE [FuhrparkEINNAHMEN] ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLServer_2008:
                case DatenbankFormat.SQLServer_2014:
                    LSQLString += "(NR INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    LSQLString += "NR_Fuhrpark                  INT NOT NULL,";
                    LSQLString += "KUNDE                        VARCHAR(40) NOT NULL,";
                    LSQLString += "ANMERKUNGEN                  TEXT NOT NULL,";
                    LSQLString += "FORDERUNG                    FLOAT NOT NULL,";
                    LSQLString += "EINGANG                      FLOAT NOT NULL,";
                    LSQLString += "RÜCKSTAND                    FLOAT NOT NULL,";
                    LSQLString += "DATUM_FORDERUNG              DATETIME NOT NULL,";
                    LSQLString += "DATUM_ZAHLUNGSEINGANG        DATETIME NOT NULL,";
                    LSQLString += "KONTO_SOLL                   VARCHAR(40) NOT NULL,";
                    LSQLString += "KONTO_HABEN                  VARCHAR(40) NOT NULL)";

                    break;
                case DatenbankFormat.SQLCompact_5:
                    LSQLString += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    LSQLString += "NR_Fuhrpark                  INT NOT NULL,";
                    LSQLString += "KUNDE                        NVARCHAR(40) NOT NULL,";
                    LSQLString += "ANMERKUNGEN                  nTEXT NOT NULL,";
                    LSQLString += "FORDERUNG                FLOAT NOT NULL,";
                    LSQLString += "EINGANG                  FLOAT NOT NULL,";
                    LSQLString += "RÜCKSTAND                FLOAT NOT NULL,";
                    LSQLString += "DATUM_FORDERUNG              DATETIME NOT NULL,";
                    LSQLString += "DATUM_ZAHLUNGSEINGANG        DATETIME NOT NULL,";
                    LSQLString += "KONTO_SOLL                   NVARCHAR(40) NOT NULL,";
                    LSQLString += "KONTO_HABEN                  NVARCHAR(40) NOT NULL)";
                    break;
            }



            return LSQLString;
        }
        /// <summary>
        /// Compact creator for EINNAHMEN. It has no existence check of its own, so it is only safe
        /// after the caller's TabelleExist test.
        /// </summary>
        private static bool Tabelle_Immobilien_EINNAHMEN_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool b = false;

            try
            {
                cmd.CommandText = SQL_Text_Immobilien_EINNAHMEN(LSQLServer);
                cmd.ExecuteNonQuery();
                b = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_EINNAHMEN_SqlCe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd); // Datenbankverbindung wird geschlossen									
            }

            return b;
        }
        /// <summary>
        /// Compact creator for FuhrparkEINNAHMEN. Like its SQL counterpart, it relies on the
        /// caller's existence check.
        /// </summary>
        private static bool Tabelle_FuhrparkEINNAHMEN_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool b = false;

            try
            {
                cmd.CommandText = SQL_Text_FuhrparkEINNAHMEN(LSQLServer);
                cmd.ExecuteNonQuery();
                b = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FuhrparkEINNAHMEN_SqlCe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd); // Datenbankverbindung wird geschlossen									
            }

            return b;
        }
        /// <summary>
        /// Ensures the EINNAHMEN table exists. It calls the creators only after TabelleExist
        /// returns false, and the creators depend on that check.
        /// </summary>
        private static Boolean Datenbank_TabellenCheck_ImmobilienEINNAHMEN(SQLDatenbank LSQLServer)
        {
            bool b = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLServer_2008:
                    case DatenbankFormat.SQLServer_2014:
                        if (FIMANDatenbank.TabelleExist("EINNAHMEN", LSQLServer) == false)
                        {
                            b = Tabelle_ImmobilienEINNAHMEN_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }
                        break;

                    case DatenbankFormat.SQLCompact_5:
                        if (FIMANDatenbank.TabelleExist("EINNAHMEN", LSQLServer) == false)
                        {
                            b = Tabelle_Immobilien_EINNAHMEN_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);                           
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_EINNAHMEN", ex); throw;
            }

            return b;
        }
        /// <summary>
        /// Ensures FuhrparkEINNAHMEN exists. This is the only guard before the creators, which do
        /// not check for the table themselves.
        /// </summary>
        private static Boolean Datenbank_TabellenCheck_FuhrparkEINNAHMEN(SQLDatenbank LSQLServer)
        {
            bool b = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLServer_2008:
                    case DatenbankFormat.SQLServer_2014:
                        if (FIMANDatenbank.TabelleExist("FuhrparkEINNAHMEN", LSQLServer) == false)
                        {
                            b = Tabelle_FuhrparkEINNAHMEN_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }
                        break;

                    case DatenbankFormat.SQLCompact_5:
                        if (FIMANDatenbank.TabelleExist("FuhrparkEINNAHMEN", LSQLServer) == false)
                        {
                            b = Tabelle_FuhrparkEINNAHMEN_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);                           
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                // This tag is the same one the EINNAHMEN check uses, so a log entry alone does not
                // show which of the two tables failed.
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_EINNAHMEN", ex); throw;
            }

            return b;
        }

        //##############################################################################################
        // AKTIEN_MAERKTE
        //##############################################################################################
        private static Boolean Datenbank_TabellenCheck_AKTIEN_MAERKTE(SQLDatenbank LSQLServer)
        {
            bool b = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLServer_2008:
                    case DatenbankFormat.SQLServer_2014:
                        if (FIMANDatenbank.TabelleExist("AKTIEN_MAERKTE", LSQLServer) == false)
                        {
                            b = Tabelle_AKTIEN_Maerkte_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
                        }
                        break;

                    case DatenbankFormat.SQLCompact_5:
                        if (FIMANDatenbank.TabelleExist("AKTIEN_MAERKTE", LSQLServer) == false)
                        {
                            b = Tabelle_AKTIEN_Maerkte_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_AKTIEN_MAERKTE", ex); throw;
            }

            return b;
        }

        /// <summary>
        /// Builds the CREATE statement for stock markets. NRWeb is a separate integer from the
        /// identity NR, so it is never generated by the database and must be supplied on insert.
        /// </summary>
        private static string SQL_Text_AKTIEN_MAERKTE(SQLDatenbank LSQLServer)
        {
            string LSQLString = null;

            LSQLString = "CREATE TABLE AKTIEN_MAERKTE ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLServer_2008:
                case DatenbankFormat.SQLServer_2014:
                    LSQLString += "(NR INT IDENTITY(1,1) PRIMARY KEY  Not NULL,";
                    LSQLString += "NRWeb        INT Not NULL,";
                    LSQLString += "NAME VARCHAR(250) Not NULL)";
                    break;
                case DatenbankFormat.SQLCompact_5:
                    LSQLString += "(NR INT IDENTITY(1,1) PRIMARY KEY  Not NULL,";
                    LSQLString += "NRWeb        INT Not NULL,";
                    LSQLString += "NAME         nVARCHAR(250) Not NULL)";
                    break;
            }
            return LSQLString;
        }
        /// <summary>
        /// Compact creator for AKTIEN_MAERKTE. It has no existence check and returns true only
        /// after the CREATE ran.
        /// </summary>
        private static bool Tabelle_AKTIEN_Maerkte_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool b = false;

            try
            {
                cmd.CommandText = SQL_Text_AKTIEN_MAERKTE(LSQLServer);
                cmd.ExecuteNonQuery();
                b = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIEN_Maerkte_SqlCe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd); // Datenbankverbindung wird geschlossen									
            }

            return b;
        }
        /// <summary>
        /// Full SQL server creator. It checks for the table again and returns true when the table
        /// already exists.
        /// </summary>
        private static bool Tabelle_AKTIEN_Maerkte_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool b = false;

            if (FIMANDatenbank.TabelleExist("AKTIEN_MAERKTE", LSQLServer) == false)
            {
                try
                {
                    cmd.CommandText = SQL_Text_AKTIEN_MAERKTE(LSQLServer);
                    cmd.ExecuteNonQuery();
                    b = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AKTIEN_Maerkte_SQL", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd); // Datenbankverbindung wird geschlossen									
                }
            }
            else
            {
                b = true;
            }

            return b;
        }
        //##############################################################################################
        // Logging
        //##############################################################################################
        private static Boolean Datenbank_TabellenCheck_Logging(SQLDatenbank LSQLServer)
        {
            bool b = true;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLServer_2008:
                    case DatenbankFormat.SQLServer_2014:
                        if (FIMANDatenbank.TabelleExist("LOGGING", LSQLServer) == false)
                        {
                            b = Tabelle_LOGGING_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);

                        }
                        break;

                    case DatenbankFormat.SQLCompact_5:
                        if (FIMANDatenbank.TabelleExist("LOGGING", LSQLServer) == false)
                        {
                            b = Tabelle_LOGGING_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
                        }
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_Logging", ex); throw;
            }

            return b;
        }
        /// <summary>
        /// Full SQL server creator for LOGGING. Its finally block closes the command on success and
        /// on failure alike.
        /// </summary>
        private static bool Tabelle_LOGGING_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool b = false;

            if (FIMANDatenbank.TabelleExist("LOGGING", LSQLServer) == false)
            {
                try
                {

                    cmd.CommandText = SQL_Text_LOGGING(LSQLServer);
                    cmd.ExecuteNonQuery();
                    b = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_LOGGING_SQL", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd);

                }
            }
            return b;
        }
        /// <summary>
        /// Builds the CREATE statement for the event log. Unlike the other tables, every column
        /// except NR accepts NULL, so log rows may omit module, PC, text or date. Text holds at
        /// most 2000 characters.
        /// </summary>
        private static string SQL_Text_LOGGING(SQLDatenbank LSQLServer)
        {
            string LSQLString = null;

            LSQLString = "CREATE TABLE [LOGGING] ";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLServer_2008:
                case DatenbankFormat.SQLServer_2014:
                    LSQLString += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    LSQLString += "Modul        VARCHAR(250)  NULL,";
                    LSQLString += "PC           VARCHAR(250)  NULL,";
                    LSQLString += "Text         VARCHAR(2000)  NULL,";
                    LSQLString += "Datum        DATETIME  NULL)";
                    break;
                case DatenbankFormat.SQLCompact_5:
                    
                    LSQLString += "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
                    LSQLString += "Modul        nVARCHAR(250)  NULL,";
                    LSQLString += "PC           nVARCHAR(250)  NULL,";
                    LSQLString += "Text         nVARCHAR(2000)  NULL,";
                    // The Compact statement ends with a semicolon. It is still a single statement
                    // for ExecuteNonQuery.
                    LSQLString += "Datum        DATETIME  NULL);";
                    break;
            }

            return LSQLString;
        }
        
        /// <summary>
        /// Compact creator for LOGGING. It returns false when the table already exists.
        /// </summary>
        private static bool Tabelle_LOGGING_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool b = false;
            if (FIMANDatenbank.TabelleExist("LOGGING", LSQLServer) == false)
            {

                try
                {
                    cmd.CommandText = SQL_Text_LOGGING(LSQLServer);
                    cmd.ExecuteNonQuery();
                    b = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "Tabelle_LOGGING_SqlCe", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.CloseDB(cmd); // Datenbankverbindung wird geschlossen									
                }
            }
            return b;
        }
        
        /// <summary>
        /// Builds the CREATE statement for inventory. The table name is not bracketed, and no space
        /// precedes the column list, which is still valid SQL.
        /// </summary>
        private static string SQL_Text_LagerBESTAND(SQLDatenbank LSQLServer)
        {
            string LSQLString = null;

            LSQLString = "CREATE TABLE LagerBestand";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLServer_2008:
                case DatenbankFormat.SQLServer_2014:
                    LSQLString += "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    LSQLString += "Bezeichnung                  VARCHAR(250) NOT NULL,";
                    LSQLString += "ArtikelNummer                VARCHAR(250) NOT NULL,";
                    LSQLString += "ANMERKUNGEN                  TEXT NOT NULL,";
                    LSQLString += "DATUM_ANLAGE                 DATETIME NOT NULL,";
                    LSQLString += "KONTO_SOLL                   VARCHAR(40) NOT NULL,";
                    LSQLString += "KONTO_HABEN                  VARCHAR(40) NOT NULL)";
                    break;
                case DatenbankFormat.SQLCompact_5:
                    LSQLString += "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
                    LSQLString += "Bezeichnung                  NVARCHAR(250) NOT NULL,";
                    LSQLString += "ArtikelNummer                NVARCHAR(250) NOT NULL,";
                    LSQLString += "ANMERKUNGEN                  nTEXT NOT NULL,";
                    LSQLString += "DATUM_ANLAGE                 DATETIME NOT NULL,";
                    LSQLString += "KONTO_SOLL                   NVARCHAR(40) NOT NULL,";
                    LSQLString += "KONTO_HABEN                  NVARCHAR(40) NOT NULL)";
                    break;
            }

            return LSQLString;
        }

        /// <summary>
        /// Creates LagerBestand on a full SQL server with no existence check. A call on an existing
        /// table throws, and that error is logged and re-raised.
        /// </summary>
        private static bool Tabelle_LagerBESTAND_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
        {
            bool b = false;

            try
            {
                cmd.CommandText = SQL_Text_LagerBESTAND(LSQLServer);
                cmd.ExecuteNonQuery();
                b = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_LagerBESTAND_SQL", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd); // Datenbankverbindung wird geschlossen									
            }

            return b;
        }
        /// <summary>
        /// Compact creator for LagerBestand. Like its SQL counterpart, it has no existence check,
        /// so the caller must test for the table first.
        /// </summary>
        private static bool Tabelle_LagerBESTAND_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
        {
            bool b = false;

            try
            {
                cmd.CommandText = SQL_Text_LagerBESTAND(LSQLServer);
                cmd.ExecuteNonQuery();
                b = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Tabelle_LagerBESTAND_SqlCe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.CloseDB(cmd); // Datenbankverbindung wird geschlossen									
            }

            return b;
        }

    }
}
