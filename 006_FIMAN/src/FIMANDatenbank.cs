using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Data.SqlServerCe;
using System.Data.SqlClient;
using ObteNix;
using FIMANHelper;
namespace FIMAN
{
	public class FIMANDatenbank
	{
        /// <summary>
        /// These static fields are shared by all callers in the process. GSQLServer is used in the
        /// alert-mail paths, so it must be set once at startup.
        /// </summary>
        public static int Aktien_Datenfelder_Anzahl;
        public static SQLDatenbank GSQLServer;
        public static int GInt_Textlänge_Anzahl;
        public const int CInt_Textlänge_Max = 200;
        public const string CStr_SQLServerDatabaseFIMAN = "FIMAN";
		#region class methods
        /// <summary>
        /// This static list is shared by every instance and thread, and nothing in this class locks
        /// it.
        /// </summary>
        public static System.Collections.Generic.List<FIMANDatenfelderDatenbank> Aktien_Datenfelder_Name = new System.Collections.Generic.List<FIMANDatenfelderDatenbank>();

        /// <summary>
        /// Verbindungszeichenfolge ohne Kennwort für die Protokollierung
        /// </summary>
        /// <param name="LStr_ConnectionString"></param>
        /// <returns></returns>
        private static string ConnectionStringOhneKennwort(string LStr_ConnectionString)
        {
            try
            {
                // DbConnectionStringBuilder parses the string and rewrites it. Keys are matched
                // without regard to case, so "PWD" and "Password" are also masked.
                DbConnectionStringBuilder csb = new DbConnectionStringBuilder();
                csb.ConnectionString = LStr_ConnectionString;
                foreach (string key in new string[] { "pwd", "password" })
                {
                    if (csb.ContainsKey(key))
                    {
                        csb[key] = "*****";
                    }
                }
                // The rebuilt string may differ in order and quoting from the input. It is meant
                // only for the log.
                return csb.ConnectionString;
            }
            catch (Exception)
            {
                // A string that cannot be parsed is logged as empty, so the failure to mask never
                // hides the original open error.
                return "";
            }
        }

        public static bool conOpen(DbConnection con)
        {
            bool isOpenNow = false;
            try
            {
                // Only a Closed connection is opened. Open, Connecting or Broken states are left
                // untouched and report false.
                if (con.State == ConnectionState.Closed)
                {
                    con.Open();
                    // true means this call opened the connection, and the caller must pass it to
                    // conClose to close it again. false means someone else owns the open state.
                    isOpenNow = true;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "conOpen", ex);
                FIMANLogging.WriteErrorLog("ERROR", "conOpen", "ConnectionString:" + ConnectionStringOhneKennwort(con.ConnectionString));
                FIMANLogging.WriteErrorLog("ERROR", "conOpen", "Database:" + con.Database);
                FIMANLogging.WriteErrorLog("ERROR", "conOpen", "StackTrace:" + ex.StackTrace);
                // The masked connection string, database and stack trace are logged before
                // rethrowing, so the caller still sees the original exception.
                throw;
            }
            return isOpenNow;
        }

        /// <summary>
        /// SQLServerCe-Verbindung wird aufgebaut
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        public static SqlCeConnection GetConnectionSqlCe(SQLDatenbank LSQLServer)
        {
            try
            {
                // Only the object is created here. The connection is still closed and opens on
                // first use.
                return new SqlCeConnection(DatenbankFormat_Aktien(LSQLServer));
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:GetConnectionSqlCe", ex);
                throw;
            }
        }


        /// <summary>
        /// SQLServer-Verbindung wird aufgebaut
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        public static SqlConnection GetConnectionSql(SQLDatenbank LSQLServer)
        {
            try
            {
                return new SqlConnection(DatenbankFormat_Aktien(LSQLServer));
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:GetConnectionSql", ex);
                throw;
            }

        }

        /// <summary>
        /// Datenbank-Verbindung wird abhänig von der in den Einstellungen eingestellten
        /// Datenbank vorbereitet
        /// </summary>
        /// <returns></returns>
        public static DbConnection GetConnection(SQLDatenbank LSQLServer)
        {
            string ConnString = "";
            System.Data.Common.DbConnection con = null;

            try
            {
                // The server and Compact branches build the string the same way. The split only
                // documents which formats are supported. keineDatenbank_0 leaves an empty string,
                // and Connection then returns null for it.
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        ConnString = DatenbankFormat_Aktien(LSQLServer);
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        ConnString = DatenbankFormat_Aktien(LSQLServer);
                        break;
                    case DatenbankFormat.keineDatenbank_0:
                        //keine Datenbank
                        break;
                }
                // The concrete connection type is chosen again from the format inside Connection,
                // so the string and the type always come from the same setting.
                con = Connection(LSQLServer, ConnString);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "GetConnection", ex);
                throw;
            }
            return con;
        }


        /// <summary>
        /// Verbindung zur SQLServer wird aufgebaut
        /// </summary>
        /// <param name="con"></param>
        /// <returns></returns>
        public static bool conOpen(SqlConnection con)
        {
            bool isOpenNow = false;
            try
            {
                if (con.State == ConnectionState.Closed)
                {
                    con.Open();
                    isOpenNow = true;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "conOpen", ex);
                FIMANLogging.WriteErrorLog("ERROR", "conOpen", "ConnectionString:" + ConnectionStringOhneKennwort(con.ConnectionString));
                FIMANLogging.WriteErrorLog("ERROR", "conOpen", "Database:" + con.Database);
                FIMANLogging.WriteErrorLog("ERROR", "conOpen", "StackTrace:" + ex.StackTrace);
                // Despite its name, this variable holds the server message that is searched for.
                // It is not a booking year.
                string str_FIMAN_letzter_Mindestbuchungsjahr = "Ursache: Der Server befindet sich im Einzelbenutzermodus. Nur ein einziger Administrator kann zurzeit eine Verbindung herstellen.";
                // The alert mail goes out only when the message contains this German
                // single-user-mode text after its first character. Other languages or wordings
                // only log and rethrow.
                if ((ex.Message.IndexOf(str_FIMAN_letzter_Mindestbuchungsjahr) > 0))
                {
                    // The mail header uses the global GSQLServer, not the connection that failed.
                    // GSQLServer must be set before any open can fail, or this line throws a
                    // NullReferenceException that replaces the original error.
                    string mail_Header = "FIMAN Datenbank-Fehler " + GSQLServer.SQLServerName;
                    string mail_body = str_FIMAN_letzter_Mindestbuchungsjahr;
                    FIMANMail.Mail_checken("Fehler", FIMANMail.GStr_eMail_SMTP, FIMANMail.GStr_eMail_SMTP_Port,
                        FIMANMail.GBoo_eMail_SMTP_SSL, FIMANMail.GStr_eMail_Absender, FIMANMail.GStr_eMail_AbsenderKennwort,
                        Konstanten.NewsEmpfaenger(), mail_Header, mail_body, false);
                }
                throw;
            }
            return isOpenNow;
        }



        /// <summary>
        /// Verbindung zur SQLServer-Community wird aufgebaut
        /// </summary>
        /// <param name="con"></param>
        /// <returns></returns>
        public static bool conOpen(SqlCeConnection con)
        {
            bool isOpenNow = false;
            try
            {
                if (con.State == ConnectionState.Closed)
                {
                    con.Open();
                    isOpenNow = true;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "conOpen", ex);
                FIMANLogging.WriteErrorLog("ERROR", "conOpen", "ConnectionString:" + ConnectionStringOhneKennwort(con.ConnectionString));
                FIMANLogging.WriteErrorLog("ERROR", "conOpen", "Database:" + con.Database);
                FIMANLogging.WriteErrorLog("ERROR", "conOpen", "StackTrace:" + ex.StackTrace);
                throw;
            }
            return isOpenNow;
        }



        /// <summary>
        /// Längenprüfung Texte für Datenbank
        /// </summary>
        /// <param name="Wert"></param>
        /// <param name="Laenge"></param>
        /// <returns></returns>
        public static string LaengenPrüfung(string Wert, int Laenge)
        {
            try
            {
                // null is treated as empty, so the result is never null.
                if (Wert == null)
                {
                    Wert = "";
                }
                // The value is cut to at most Laenge characters. For "abcdef" with Laenge 4 the
                // result is "abcd". A negative Laenge makes Substring throw, which is logged and
                // rethrown.
                if (Wert.Length > Laenge)
                {
                    Wert = Wert.Substring(0, Laenge);
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "LaengenPrüfung", ex);
                throw;
            }
            return Wert;
        }


        /// <summary>
        /// Verbindung Nach Datenbankauslesen oder Aktualisierung wieder schließen, wenn 
        /// vorher geschlossen gewesen
        /// </summary>
        /// <param name="conWarClosed"></param>
        /// <param name="con"></param>
        public static void conClose(bool conWarClosed, DbConnection con)
        {
            try
            {
                // Closes only when the matching conOpen returned true. This leaves connections
                // opened by the caller open, so conOpen/conClose pairs can nest.
                if (conWarClosed)
                {
                    con.Close();
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_conClose", ex);
                throw;
            }
        }


        /// <summary>
        /// Verbindung SQLServerCe Nach Datenbankauslesen oder Aktualisierung wieder schließen, wenn 
        /// vorher geschlossen gewesen
        /// </summary>
        /// <param name="conWarClosed"></param>
        /// <param name="con"></param>
        public static void conClose(bool conWarClosed, SqlCeConnection con)
        {
            try
            {
                if (conWarClosed)
                {
                    con.Close();
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_conClose", ex);
                throw;
            }
        }


        /// <summary>
        /// Verbindung SQLServer Nach Datenbankauslesen oder Aktualisierung wieder schließen, wenn 
        /// vorher geschlossen gewesen
        /// </summary>
        /// <param name="conWarClosed"></param>
        /// <param name="con"></param>
        public static void conClose(bool conWarClosed, SqlConnection con)
        {
            try
            {
                if (conWarClosed)
                {
                    con.Close();
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_conClose", ex);
                throw;
            }
        }


        /// <summary>
        /// Strings Lesen im DataReader - SQLServer
        /// </summary>
        /// <param name="myDataReader"></param>
        /// <param name="strFeldname"></param>
        /// <returns></returns>
        public static string StringMyDataReader(SqlDataReader myDataReader, string strFeldname)
        {
            string myString = "";
            try
            {
                // NULL becomes an empty string. Any non-string column type throws
                // InvalidCastException, because the value is cast, not converted.
                if (!DBNull.Value.Equals(myDataReader[strFeldname]))
                {
                    myString = (string)myDataReader[strFeldname];
                }
                else
                {
                    myString = "";
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_StringMyDataReader", ex);
                throw;
            }

            return myString;
        }


        /// <summary>
        /// Strings Lesen im DataReader - DB
        /// </summary>
        /// <param name="myDataReader"></param>
        /// <param name="strFeldname"></param>
        /// <returns></returns>
        public static string StringMyDataReader(DbDataReader myDataReader, string strFeldname)
        {
            string myString = "";
            try
            {
                if (!DBNull.Value.Equals(myDataReader[strFeldname]))
                {
                    myString = (string)myDataReader[strFeldname];
                }
                else
                {
                    myString = "";
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_StringMyDataReader", ex);
                throw;
            }
            return myString;
        }
        public static string StringMyDataReader(SqlCeDataReader myDataReader, string strFeldname)
        {
            string myString = "";
            try
            {
                if (!DBNull.Value.Equals(myDataReader[strFeldname]))
                {
                    myString = (string)myDataReader[strFeldname];
                }
                else
                {
                    myString = "";
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_StringMyDataReader", ex);
                throw;
            }

            return myString;
        }

        public static bool BooleanMyDataReader(DbDataReader myDataReader, string strFeldname)
        {
            bool myBoolean = false;
            try
            {
                if (!DBNull.Value.Equals(myDataReader[strFeldname]))
                {
                    // NULL reads as false. The column must hold a real bool, such as SQL bit, for
                    // the cast to work.
                    myBoolean = (bool)myDataReader[strFeldname];
                }
                else
                {
                    myBoolean = false;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:BooleanMyDataReader", ex);
                throw;
            }
            return myBoolean;
        }



        /// <summary>
        /// Integer Lesen im DataReader - SQLServer
        /// </summary>
        /// <param name="myDataReader"></param>
        /// <param name="strFeldname"></param>
        /// <returns></returns>
        public static int IntMyDataReader(SqlDataReader myDataReader, string strFeldname)
        {
            int myInt = 0;
            try
            {
                if (!DBNull.Value.Equals(myDataReader[strFeldname]))
                {
                    // NULL reads as 0, so a stored 0 and a missing value cannot be told apart. The
                    // stored type must be exactly int.
                    myInt = (int)myDataReader[strFeldname];
                }
                else
                {
                    myInt = 0;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:IntMyDataReader", ex);
                throw;
            }
            return myInt;
        }



        /// <summary>
        /// Integer Lesen im DataReader - DB
        /// </summary>
        /// <param name="myDataReader"></param>
        /// <param name="strFeldname"></param>
        /// <returns></returns>
        public static int IntMyDataReader(DbDataReader myDataReader, string strFeldname)
        {
            int myInt = 0;
            try
            {
                if (!DBNull.Value.Equals(myDataReader[strFeldname]))
                {
                    myInt = (int)myDataReader[strFeldname];
                }
                else
                {
                    myInt = 0;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:IntMyDataReader", ex);
                throw;
            }
            return myInt;
        }
        public static int IntMyDataReader(SqlCeDataReader myDataReader, string strFeldname)
        {
            int myInt = 0;
            try
            {
                if (!DBNull.Value.Equals(myDataReader[strFeldname]))
                {
                    myInt = (int)myDataReader[strFeldname];
                }
                else
                {
                    myInt = 0;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:IntMyDataReader", ex);
                throw;
            }
            return myInt;
        }

        /// <summary>
        /// Längen Lesen im DataReader - SQLServer
        /// </summary>
        /// <param name="myDataReader"></param>
        /// <param name="strFeldname"></param>
        /// <returns></returns>
        public static long LongMyDataReader(SqlDataReader myDataReader, string strFeldname)
        {
            long myLong = 0;
            try
            {
                if (!DBNull.Value.Equals(myDataReader[strFeldname]))
                {
                    // The unboxing cast needs a bigint column. An int value throws instead of
                    // widening.
                    myLong = (long)myDataReader[strFeldname];
                }
                else
                {
                    myLong = 0;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:LongMyDataReader_SQL", ex);
                throw;
            }
            return myLong;
        }


        /// <summary>
        /// Längen Lesen im DataReader - DB
        /// </summary>
        /// <param name="myDataReader"></param>
        /// <param name="strFeldname"></param>
        /// <returns></returns>
        public static long LongMyDataReader(DbDataReader myDataReader, string strFeldname)
        {
            long myLong = 0;
            try
            {
                if (!DBNull.Value.Equals(myDataReader[strFeldname]))
                {
                    myLong = (long)myDataReader[strFeldname];
                }
                else
                {
                    myLong = 0;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:LongMyDataReader_DB", ex);
                throw;
            }
            return myLong;
        }


        /// <summary>
        /// Längen Lesen im DataReader - SQLCE
        /// </summary>
        /// <param name="myDataReader"></param>
        /// <param name="strFeldname"></param>
        /// <returns></returns>
        public static long LongMyDataReader(SqlCeDataReader myDataReader, string strFeldname)
        {
            long myLong = 0;
            try
            {
                if (!DBNull.Value.Equals(myDataReader[strFeldname]))
                {
                    myLong = (long)myDataReader[strFeldname];
                }
                else
                {
                    myLong = 0;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:LongMyDataReader_SqlCe", ex);
                throw;
            }
            return myLong;
        }



        /// <summary>
        /// Decimal Lesen im DataReader - SQLServer
        /// </summary>
        /// <param name="myDataReader"></param>
        /// <param name="strFeldname"></param>
        /// <returns></returns>
        public static double DoubleMyDataReader(SqlDataReader myDataReader, string strFeldname)
        {
            double myDOuble = 0;
            try
            {
                if (!DBNull.Value.Equals(myDataReader[strFeldname]))
                {
                    // Despite the doc text, this reads a double. The column must be float, because
                    // a SQL decimal boxes as System.Decimal and fails the cast.
                    myDOuble = (double)myDataReader[strFeldname];
                }
                else
                {
                    myDOuble = 0;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:DoubleMyDataReader", ex);
                throw;
            }
            return myDOuble;
        }



        /// <summary>
        /// Decimal Lesen im DataReader - DB
        /// </summary>
        /// <param name="myDataReader"></param>
        /// <param name="strFeldname"></param>
        /// <returns></returns>
        public static double DoubleMyDataReader(DbDataReader myDataReader, string strFeldname)
        {
            double myDOuble = 0;
            try
            {
                if (!DBNull.Value.Equals(myDataReader[strFeldname]))
                {
                    myDOuble = (double)myDataReader[strFeldname];
                }
                else
                {
                    myDOuble = 0;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:DoubleMyDataReader", ex);
                throw;
            }
            return myDOuble;
        }


        /// <summary>
        /// Decimal Lesen im DataReader - SQLCE
        /// </summary>
        /// <param name="myDataReader"></param>
        /// <param name="strFeldname"></param>
        /// <returns></returns>
        public static double DoubleMyDataReader(SqlCeDataReader myDataReader, string strFeldname)
        {
            double myDOuble = 0;
            try
            {
                if (!DBNull.Value.Equals(myDataReader[strFeldname]))
                {
                    myDOuble = (double)myDataReader[strFeldname];
                }
                else
                {
                    myDOuble = 0;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:DoubleMyDataReader", ex);
                throw;
            }
            return myDOuble;
        }


        public static Int16 Int16MyDataReader(DbDataReader myDataReader, string strFeldname)
        {
            Int16 myInt = 0;
            try
            {
                if (!DBNull.Value.Equals(myDataReader[strFeldname]))
                {
                    // The column must be smallint, so that the boxed value is an Int16.
                    myInt = (Int16)myDataReader[strFeldname];
                }
                else
                {
                    myInt = 0;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_Int16MyDataReader", ex);
                throw;
            }
            return myInt;
        }


        public static Int16 Int16MyDataReader(SqlDataReader myDataReader, string strFeldname)
        {
            Int16 myInt = 0;
            try
            {
                if (!DBNull.Value.Equals(myDataReader[strFeldname]))
                {
                    myInt = (Int16)myDataReader[strFeldname];
                }
                else
                {
                    myInt = 0;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_Int16MyDataReader", ex);
                throw;
            }
            return myInt;
        }


        public static Int16 Int16MyDataReader(SqlCeDataReader myDataReader, string strFeldname)
        {
            Int16 myInt = 0;
            try
            {
                if (!DBNull.Value.Equals(myDataReader[strFeldname]))
                {
                    myInt = (Int16)myDataReader[strFeldname];
                }
                else
                {
                    myInt = 0;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_Int16MyDataReader", ex);
                throw;
            }
            return myInt;
        }


        /// <summary>
        /// Zeit Lesen - SQLServer
        /// </summary>
        /// <param name="myDataReader"></param>
        /// <param name="strFeldname"></param>
        /// <returns></returns>
        public static DateTime DatetimeMyDataReader(SqlDataReader myDataReader, string strFeldname)
        {
            // NULL yields the current local time, not DateTime.MinValue. Callers cannot tell a
            // missing date from "now", and repeated reads give different values.
            DateTime myDate = DateTime.Now;
            try
            {
                if (!DBNull.Value.Equals(myDataReader[strFeldname]))
                {
                    myDate = (DateTime)myDataReader[strFeldname];
                }
                else
                {
                    myDate = DateTime.Now;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_DatetimeMyDataReader", ex);
                throw;
            }
            return myDate;
        }

        /// <summary>
        /// Zeit Lesen - DB
        /// </summary>
        /// <param name="myDataReader"></param>
        /// <param name="strFeldname"></param>
        /// <returns></returns>
        public static DateTime DatetimeMyDataReader(DbDataReader myDataReader, string strFeldname)
        {
            DateTime myDate = DateTime.Now;
            try
            {
                if (!DBNull.Value.Equals(myDataReader[strFeldname]))
                {
                    myDate = (DateTime)myDataReader[strFeldname];
                }
                else
                {
                    myDate = DateTime.Now;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_DatetimeMyDataReader", ex);
                throw;
            }
            return myDate;
        }

        /// <summary>
        /// Zeit Lesen - SQLServerCe
        /// </summary>
        /// <param name="myDataReader"></param>
        /// <param name="strFeldname"></param>
        /// <returns></returns>
        public static DateTime DatetimeMyDataReader(SqlCeDataReader myDataReader, string strFeldname)
        {
            DateTime myDate = DateTime.Now;
            try
            {
                if (!DBNull.Value.Equals(myDataReader[strFeldname]))
                {
                    myDate = (DateTime)myDataReader[strFeldname];
                }
                else
                {
                    myDate = DateTime.Now;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_DatetimeMyDataReader", ex);
                throw;
            }
            return myDate;
        }


        /// <summary>
        /// Datenbank-Verbindungszeichenfolge abhängig von der Datenbank wird vorbereitet
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        public static string DatenbankFormat_Aktien(SQLDatenbank LSQLServer)
        {
            string ConnString = "";
            try
            {
                // Every supported format goes through DatenbankProvider_Access without creating a
                // database. The access type stored in LSQLServer decides the syntax of the string.
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLCompact_5:
                        ConnString = DatenbankProvider_Access(LSQLServer, false);
                        break;
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        ConnString = DatenbankProvider_Access(LSQLServer, false);
                        break;
                    case DatenbankFormat.keineDatenbank_0:
                        //keine Datenbank
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_DatenbankFormat_Aktien", ex);
                throw;
            }
            return ConnString;
        }

        /// <summary>
        /// Datenbank Verzeichnispfad für Destination und Source prüfen
        /// </summary>
        /// <param name="LInt_Datenbank_Format"></param>
        /// <param name="LBoo_Endung_Rueckmelden"></param>
        /// <param name="LBoo_Pfad_ergaenzen"></param>
        /// <returns></returns>
        private static string Datenbank_Pfad_pruefen(DatenbankFormat LInt_Datenbank_Format, bool LBoo_Endung_Rueckmelden, bool LBoo_Pfad_ergaenzen)
        {
            string strScr_Pfad = "";

            // Only when an extension is requested does the format decide it: ".SDF" for Compact
            // and empty for server formats. Otherwise the result is always empty, and
            // LBoo_Pfad_ergaenzen is not used.
            if (LBoo_Endung_Rueckmelden == true)
            {
                //Wenn Dateiendung angehängt werden soll, dann auf Datentyp prüfen und die Datenbankundung in Abhängigkeit
                //mit ausgeben
                switch (LInt_Datenbank_Format)
                {
                    case DatenbankFormat.keineDatenbank_0:
                        strScr_Pfad = "";
                        //'keine Datenbank ausgewählt
                        break;
                    case DatenbankFormat.SQL2005Express_1:
                        strScr_Pfad = "";
                        //bestehende Datenbank
                        break;
                    case DatenbankFormat.SQL2005Server_2:
                        strScr_Pfad = "";
                        //bestehende Datenbank
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        //SQLServerCompactCommunityedition
                        strScr_Pfad = ".SDF";
                        break;
                }
            }
            return strScr_Pfad;
        }


        /// <summary>
        /// Datenbankbefehl ausgeben
        /// </summary>
        /// <param name="LStr_SQL"></param>
        /// <param name="con"></param>
        /// <returns></returns>
        private static bool DBausfuehren(String LStr_SQL, SqlConnection con, FIMANMandant LMandant)
        {
            bool Status = false;

            SqlTransaction tran = null;

            bool Lboo_conWarClosed = false;
            SqlCommand cmd = new SqlCommand();
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                // The connection is opened before BeginTransaction, because a transaction needs an
                // open connection. The returned flag lets the finally block close only what this
                // method opened.
                Lboo_conWarClosed = conOpen(con);
                cmd.Connection = con;
                tran = con.BeginTransaction();
                cmd.Transaction = tran;
                cmd.CommandText = LStr_SQL;
                cmd.ExecuteNonQuery();
                tran.Commit();
                Status = true;
            }
            catch (Exception ex)
            {
                // tran is still null if the failure happened before BeginTransaction, for example
                // in GetTimeout or the open, so there is nothing to roll back then.
                if (tran != null)
                {
                    tran.Rollback();
                }
                Status = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_DBausfuehren", ex);
                throw;
            }
            finally
            {
                // Runs after commit or rollback, so the transaction is finished before the
                // connection is closed.
                conClose(Lboo_conWarClosed, con);
            }
            return Status;
        }


        /// <summary>
        /// Datenbankbefehl ausgeben 
        /// </summary>
        /// <param name="LStr_SQL"></param>
        /// <param name="con"></param>
        /// <returns></returns>
        private static bool DBausfuehren(String LStr_SQL, SqlCeConnection con, FIMANMandant LMandant)
        {
            bool Status = false;
            bool Lboo_conWarClosed = false;
            SqlCeTransaction tran = null;
            
            SqlCeCommand cmd = new SqlCeCommand();
            try
            {
                // GetTimeout for SqlCeCommand does nothing, so Compact commands keep the
                // provider's default timeout.
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                Lboo_conWarClosed = conOpen(con);
                cmd.Connection = con;
                tran = con.BeginTransaction();
                cmd.Transaction = tran;
                cmd.CommandText = LStr_SQL;
                cmd.ExecuteNonQuery();
                tran.Commit();
                Status = true;
            }
            catch (Exception ex)
            {
                if (tran != null)
                {
                    tran.Rollback();
                }
                Status = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_DBausfuehren", ex);
                throw;
            }
            finally
            {
                conClose(Lboo_conWarClosed, con);
            }
            return Status;
        }


        /// <summary>
        /// 
        /// </summary>
        /// <param name="LStr_SQL"></param>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        public static bool DBausfuehren(String LStr_SQL, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Status = false;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        // A fresh connection is created for each call. It starts closed, so the
                        // private overload opens it and also closes it.
                        SqlConnection conSql = GetConnectionSql(LSQLServer);
                        Status = DBausfuehren(LStr_SQL, conSql, LMandant);
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        SqlCeConnection conSqlCe = GetConnectionSqlCe(LSQLServer);
                        Status = DBausfuehren(LStr_SQL, conSqlCe, LMandant);
                        break;
                    // With no database configured nothing runs, and the result is false.
                    case DatenbankFormat.keineDatenbank_0:
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_DBausfuehren", ex);
                throw;
            }
            // false also covers keineDatenbank_0, where nothing was run. Real failures throw
            // instead of returning false.
            return Status;
        }


        /// <summary>
        /// Datenbank Provider Datenaccess Variante 3 
        /// </summary>
        /// <param name="LStr_DatenbankPfad_ohneEndung"></param>
        /// <param name="LSQLServer"></param>
        /// <param name="LBoo_DB_anlegen"></param>
        /// <param name="LEnu_ZugriffsArt"></param>
        /// <returns></returns>
        public static String DatenbankProvider_Access(String LStr_DatenbankPfad_ohneEndung, SQLDatenbank LSQLServer,
            bool LBoo_DB_anlegen, ENUM_DB LEnu_ZugriffsArt)
        {
            // The path and access-type arguments are ignored. The result depends only on
            // LSQLServer and LBoo_DB_anlegen.
            return DatenbankProvider_Access(LSQLServer, LBoo_DB_anlegen);
        }



        /// <summary>
        /// Datenbank Provider Datenaccess Variante 1
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <param name="LBoo_DB_anlegen"></param>
        /// <returns></returns>
        public static String DatenbankProvider_Access(SQLDatenbank LSQLServer, bool LBoo_DB_anlegen)
        {
            string ConnString = "";
            string LStr_security = "";
            string LStr_OLE_Uid = "";
            try
            {
                // These values are replaced in every branch below that uses them, so this first
                // assignment has no effect on the SQL and OLE DB strings.
                if (LSQLServer.SQLServerintegrierteSicherheit == true)
                {
                    //Windows Bei Integrierter Sicherheit ist kein Benutzername/Passwort mitzugeben
                    LStr_security = "Integrated Security=true";
                    LStr_OLE_Uid = "";
                }
                else
                {
                    LStr_security = "";
                    LStr_OLE_Uid = "Uid=" + LSQLServer.SQLServerUsername + ";Pwd=" + LSQLServer.SQLServerUserPW + ";";
                }

                // The access type decides the syntax of the string, and SQLDatenbankFormat decides
                // the target inside each branch. The credentials set above are always overwritten
                // in the OLEDB/SQLCompact and SQLSERVER branches, but are kept for SQLite and
                // NICHT_FESTGELEGT, which ignore them.
                ENUM_DB enu_zugriffsart = LSQLServer.Zugriffsart;
                switch (enu_zugriffsart)
                {
                    case ENUM_DB.NICHT_FESTGELEGT:
                        // NICHT_FESTGELEGT yields the literal "ERROR". Any connection built from
                        // it fails when it is opened, not here.
                        ConnString = "ERROR";
                        break;
                    case ENUM_DB.OLEDB:
                    case ENUM_DB.SQLCompact:
                        //Integrierte Sicherheit Go
                        if (LSQLServer.SQLServerintegrierteSicherheit == true)
                        {
                            //Windows Bei Integrierter Sicherheit ist kein Benutzername/Passwort mitzugeben
                            LStr_security = "Integrated Security=SSPI";
                            LStr_OLE_Uid = "";
                        }
                        else
                        {
                            LStr_security = "";
                            LStr_OLE_Uid = "Uid=" + LSQLServer.SQLServerUsername + ";Pwd=" + LSQLServer.SQLServerUserPW + ";";
                        }


                        switch (LSQLServer.SQLDatenbankFormat)
                        {
                            case DatenbankFormat.keineDatenbank_0:
                                ConnString = "";
                                break;
                            case DatenbankFormat.SQL2005Express_1:
                                //LOCALHOST\SQLEXPRESS
                                ConnString = "Provider=SQLOLEDB;Data Source=" +
                                    LSQLServer.SQLServerName + ";Connection Timeout=6000;MultipleActiveResultSets=true;Initial Catalog=" +
                                    LSQLServer.SQLServerDatabaseName + ";" + LStr_OLE_Uid + LStr_security;
                                break;
                            case DatenbankFormat.SQLCompact_5:
                                String SQLDB_oledbSDF = "";
                                switch (LSQLServer.Zugriffsart)
                                {
                                    case ENUM_DB.OLEDB:
                                        // The OLE DB provider string for Compact points at the
                                        // .SDF file. Helper.QualifyPath is relied on to supply the
                                        // separator between directory and file name.
                                        SQLDB_oledbSDF = "Provider=Microsoft.SQLSERVER.CE.OLEDB.4.0;Data Source = " + Helper.QualifyPath(LSQLServer.DateiPfad) + LSQLServer.Dateiname + ".SDF;Persist Security Info=False;";
                                        break;
                                    case ENUM_DB.SQLCompact:
                                        // The Max Database Size value is in megabytes, so the
                                        // Compact file may grow to about 4 GB.
                                        String DatabaseSize = "Max Database Size = 4090;";
                                        SQLDB_oledbSDF = "Data Source = " + Helper.QualifyPath(LSQLServer.DateiPfad) + LSQLServer.Dateiname +
                                            ".SDF;" + DatabaseSize + "Persist Security Info=False;";
                                        break;
                                }
                                ConnString = SQLDB_oledbSDF;
                                break;
                            case DatenbankFormat.SQL2005Server_2:
                                ConnString = "Provider=SQLOLEDB;Data Source=" +
                                    LSQLServer.SQLServerName + ";Connection Timeout=6000;MultipleActiveResultSets=true;Initial Catalog=" +
                                    LSQLServer.SQLServerDatabaseName + ";" + LStr_OLE_Uid + LStr_security;
                                break;
                        }
                        break;
                    case ENUM_DB.SQLSERVER:
                        //Integrierte Sicherheit Go
                        if (LSQLServer.SQLServerintegrierteSicherheit == true)
                        {
                            //Windows Bei Integrierter Sicherheit ist kein Benutzername/Passwort mitzugeben
                            LStr_security = "Integrated Security=SSPI";
                            LStr_OLE_Uid = "";
                        }
                        else
                        {
                            LStr_security = "";
                            // In this branch the credential part starts with ';' and has no
                            // trailing ';'. It is appended right after the server name, giving
                            // "Server=X;user=U;pwd=P;database=D;".
                            LStr_OLE_Uid = ";user=" + LSQLServer.SQLServerUsername + ";pwd=" + LSQLServer.SQLServerUserPW;
                        }


                        switch (LSQLServer.SQLDatenbankFormat)
                        {
                            case DatenbankFormat.keineDatenbank_0:
                                ConnString = "";
                                break;
                            case DatenbankFormat.SQL2005Express_1:
                                //LOCALHOST\SQLEXPRESS
                                ConnString = "Server=" +
                                    LSQLServer.SQLServerName + LStr_OLE_Uid + ";database=" +
                                    LSQLServer.SQLServerDatabaseName + ";" + LStr_security;
                                break;
                            case DatenbankFormat.SQLCompact_5:
                                // A SQLCompact format with SQLSERVER access produces a
                                // server-style string, not a file path. Format and access type
                                // must be set consistently by the caller.
                                ConnString = "Server=" +
                                    LSQLServer.SQLServerName + LStr_OLE_Uid + ";database=" +
                                    LSQLServer.SQLServerDatabaseName + ";" + LStr_security;
                                break;
                            case DatenbankFormat.SQL2005Server_2:
                                ConnString = "Server=" +
                                     LSQLServer.SQLServerName + LStr_OLE_Uid + ";database=" +
                                      LSQLServer.SQLServerDatabaseName + ";" + LStr_security;
                                break;
                        }
                        break;
                    case ENUM_DB.SQLite:
                        // SQLite access builds a path to a ".db" file next to the configured
                        // directory. No connection type for it is created in this class, because
                        // Connection, Command and Parameter return null for formats they do not
                        // list.
                        ConnString = "Data Source = " + Helper.QualifyPath(LSQLServer.DateiPfad) + LSQLServer.Dateiname + ".db";
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_DatenbankProvider_Access", ex);
                throw;
            }
            return ConnString;
        }



        /// <summary>
        /// Timeout holen für Datenbank-Vorgänge AKTIENDEPOT
        /// </summary>
        public static void GetTimeout(DbCommand cmd, FIMANMandant LMandant)
        {
            try
            {
                // The timeout comes from the client-specific "Datenbank" section, key DBTimeOut.
                // It defaults to 6000 seconds when the key is missing and is applied as
                // CommandTimeout in seconds.
                cmd.CommandTimeout = INI.Read(INI.INI_Mandanten_Namen(LMandant) +
                    "Datenbank", "DBTimeOut", 6000, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:GetTimeout", ex);
                throw;
            }
        }


        /// <summary>
        /// Timeout holen für Datenbank-Vorgänge AKTIENDEPOT
        /// </summary>
        public static void GetTimeout(SqlCommand cmd, FIMANMandant LMandant)
        {
            try
            {
                cmd.CommandTimeout = INI.Read(INI.INI_Mandanten_Namen(LMandant) +
                    "Datenbank", "DBTimeOut", 6000, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:GetTimeout", ex);
                throw;
            }
        }

        /// <summary>
        /// Timeout holen für Datenbank-Vorgänge AKTIENDEPOT
        /// </summary>
        public static void GetTimeout(SqlCeCommand cmd, FIMANMandant LMandant)
        {
        }


        /// <summary>
        /// Datenbankbefehl ausgeben Liste#
        /// SQLServer-Version
        /// </summary>
        /// <param name="LStr_SQL"></param>
        /// <param name="con"></param>
        /// <returns></returns>
        private static List<FIMANDatenbank> Liste(String LStr_SQL, SqlConnection con, FIMANMandant LMandant)
        {
            List<FIMANDatenbank> Liste = new List<FIMANDatenbank>();
            SqlCommand cmd = new SqlCommand();
            cmd.Connection = con;

            bool conWarClosed = false;

            //Commando erstellen
            try
            {
                //Timeout auf den Wert in der Ini setzen!
                GetTimeout(cmd, LMandant);

                cmd.CommandText = LStr_SQL;

                // The connection is opened after the command is fully prepared. The finally block
                // closes it only if this call opened it.
                conWarClosed = conOpen(con);
                // The reader is closed inside auslesen before the connection is closed in the
                // finally block.
                Liste = auslesen(cmd);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_Liste", ex);
                throw;
            }
            finally
            {
                conClose(conWarClosed, con);
            }
            return Liste;
        }

        /// <summary>
        /// Datenbankbefehl ausgeben Liste
        /// SQLCe-Version
        /// </summary>
        /// <param name="LStr_SQL"></param>
        /// <param name="con"></param>
        /// <returns></returns>
        private static List<FIMANDatenbank> Liste(String LStr_SQL, SqlCeConnection con, FIMANMandant LMandant)
        {
            List<FIMANDatenbank> Liste = new List<FIMANDatenbank>();
            SqlCeCommand cmd = new SqlCeCommand();
            cmd.Connection = con;

            bool conWarClosed = false;

            //Commando erstellen
            try
            {
                //Timeout auf den Wert in der Ini setzen!
                GetTimeout(cmd, LMandant);

                cmd.CommandText = LStr_SQL;

                conWarClosed = conOpen(con);
                Liste = auslesen(cmd);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_Liste", ex);
                throw;
            }
            finally
            {
                conClose(conWarClosed, con);
            }
            return Liste;
        }


        /// <summary>#
        /// Datenbankbefehle ausgeben Liste
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        public static List<FIMANDatenbank> Liste(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANDatenbank> LListe = new List<FIMANDatenbank>();
            try
            {

                // Lists every user table with its row count and space use, biggest first.
                // SUM(total_pages) * 8 turns 8 KB pages into kilobytes, so 120 allocated pages
                // give TotalSpaceKB 960. The column aliases must match the names read in auslesen.
                string str_Abfrage_AlleTabellenUndGroesse = "Select ";	//'1'
                str_Abfrage_AlleTabellenUndGroesse += "        t.NAME AS TableName, ";
                str_Abfrage_AlleTabellenUndGroesse += "        s.Name As SchemaName, ";
                str_Abfrage_AlleTabellenUndGroesse += "        p.rows AS RowCounts, ";
                str_Abfrage_AlleTabellenUndGroesse += "        SUM(a.total_pages) * 8 As TotalSpaceKB, ";
                str_Abfrage_AlleTabellenUndGroesse += "        SUM(a.used_pages) * 8 As UsedSpaceKB, ";
                // UnusedSpaceKB is the allocated space minus the used space, in KB. For 120 total
                // and 100 used pages it is (120 - 100) * 8 = 160.
                str_Abfrage_AlleTabellenUndGroesse += "        (SUM(a.total_pages) - SUM(a.used_pages)) * 8 AS UnusedSpaceKB ";
                str_Abfrage_AlleTabellenUndGroesse += "FROM ";
                str_Abfrage_AlleTabellenUndGroesse += "        sys.tables t ";
                str_Abfrage_AlleTabellenUndGroesse += "INNER Join       ";
                str_Abfrage_AlleTabellenUndGroesse += "        sys.indexes i ON t.OBJECT_ID = i.object_id ";
                str_Abfrage_AlleTabellenUndGroesse += "INNER Join  ";
                str_Abfrage_AlleTabellenUndGroesse += "        sys.partitions p ON i.object_id = p.OBJECT_ID And i.index_id = p.index_id ";
                str_Abfrage_AlleTabellenUndGroesse += "INNER Join  ";
                str_Abfrage_AlleTabellenUndGroesse += "        sys.allocation_units a ON p.partition_id = a.container_id ";
                str_Abfrage_AlleTabellenUndGroesse += "Left OUTER JOIN  ";
                str_Abfrage_AlleTabellenUndGroesse += "        sys.schemas s ON t.schema_id = s.schema_id ";
                str_Abfrage_AlleTabellenUndGroesse += "WHERE ";
                str_Abfrage_AlleTabellenUndGroesse += "        t.NAME Not Like 'dt%'  ";
                str_Abfrage_AlleTabellenUndGroesse += "        And t.is_ms_shipped = 0 ";
                // Only rows whose object id is above 255 are counted. Together with is_ms_shipped
                // = 0 and the 'dt%' name filter, this keeps system objects out of the size list.
                str_Abfrage_AlleTabellenUndGroesse += "        And i.OBJECT_ID > 255  ";
                str_Abfrage_AlleTabellenUndGroesse += "GROUP by ";
                // Grouping also by p.Rows gives one row per table and row count. A table whose
                // partitions differ in row count can therefore appear more than once.
                str_Abfrage_AlleTabellenUndGroesse += "        t.Name, s.Name, p.Rows ";
                str_Abfrage_AlleTabellenUndGroesse += "ORDER by  ";
                str_Abfrage_AlleTabellenUndGroesse += "        TotalSpaceKB desc";
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        SqlConnection conSql = GetConnectionSql(LSQLServer);
                        LListe = Liste(str_Abfrage_AlleTabellenUndGroesse, conSql, LMandant);
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        SqlCeConnection conSqlCe = GetConnectionSqlCe(LSQLServer);
                        LListe = Liste(str_Abfrage_AlleTabellenUndGroesse, conSqlCe, LMandant);
                        break;
                    case DatenbankFormat.keineDatenbank_0:
                        break;
                }

            }
            catch (Exception ex)
            {
                // Catch
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:Liste", ex);
                throw;
            }
            return LListe;
        }


        /// <summary>
        /// 
        /// </summary>
        /// <param name="cmd"></param>
        /// <returns></returns>
        private static List<FIMANDatenbank> auslesen(SqlCommand cmd)
        {
            List<FIMANDatenbank> Liste = new List<FIMANDatenbank>();
            // ExecuteReader runs outside the try, so a query error skips the log line here and
            // reaches the caller's handler.
            SqlDataReader myDataReader = cmd.ExecuteReader();
            try
            {
                while (myDataReader.Read())
                {
                    FIMANDatenbank db = new FIMANDatenbank();
                    db.TableName = StringMyDataReader(myDataReader, "TableName");
                    db.SchemaName = StringMyDataReader(myDataReader, "SchemaName");
                    // The size columns are read as long. The cast in LongMyDataReader is an
                    // unboxing cast, so each column must come back from the server as bigint, or
                    // an InvalidCastException is raised.
                    db.RowCounts = LongMyDataReader(myDataReader, "RowCounts");
                    db.TotalSpaceKB = LongMyDataReader(myDataReader, "TotalSpaceKB");
                    db.UsedSpaceKB = LongMyDataReader(myDataReader, "UsedSpaceKB");
                    db.UnusedSpaceKB = LongMyDataReader(myDataReader, "UnusedSpaceKB");

                    Liste.Add(db);
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_auslesen", ex);
                throw;
            }
            finally
            {
                // The reader is closed even when a field read fails. Otherwise the connection
                // could not be closed or reused.
                myDataReader.Close();
            }
            return Liste;

        }

        /// <summary>
        /// 
        /// </summary>
        /// <param name="cmd"></param>
        /// <returns></returns>
        private static List<FIMANDatenbank> auslesen(SqlCeCommand cmd)
        {
            List<FIMANDatenbank> Liste = new List<FIMANDatenbank>();
            SqlCeDataReader myDataReader = cmd.ExecuteReader();
            try
            {
                while (myDataReader.Read())
                {
                    FIMANDatenbank db = new FIMANDatenbank();
                    db.TableName = StringMyDataReader(myDataReader, "TableName");
                    db.SchemaName = StringMyDataReader(myDataReader, "SchemaName");
                    db.RowCounts = LongMyDataReader(myDataReader, "RowCounts");
                    db.TotalSpaceKB = LongMyDataReader(myDataReader, "TotalSpaceKB");
                    db.UsedSpaceKB = LongMyDataReader(myDataReader, "UsedSpaceKB");
                    db.UnusedSpaceKB = LongMyDataReader(myDataReader, "UnusedSpaceKB");

                    Liste.Add(db);
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_auslesen", ex);
                throw;
            }
            finally
            {
                myDataReader.Close();
            }
            return Liste;

        }


        /// <summary>
        /// Datenbankbefehl ausgeben
        /// SQLServer-Version
        /// </summary>
        /// <param name="LStrSQL"></param>
        /// <param name="LStr_Spaltenname"></param>
        /// <param name="con"></param>
        /// <returns>Integer-Inhalt aus einer Zeile</returns>
        private static int read(String LStrSQL, String LStr_Spaltenname, SqlConnection con, FIMANMandant LMandant)
        {
            int Rueck = 0;
            SqlCommand cmd = new SqlCommand();
            cmd.Connection = con;
            bool conWarClosed = false;

            //Commando erstellen
            try
            {
                //Timeout auf den Wert in der Ini setzen!
                GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;

                conWarClosed = conOpen(con);
                try
                {
                    SqlDataReader myDataReader = cmd.ExecuteReader();
                    // Every row is read, and the value of the last row wins. No rows leaves 0, and
                    // a NULL leaves 0 too.
                    while (myDataReader.Read())
                    {
                        // The column must be an int. A bigint or smallint column throws
                        // InvalidCastException in IntMyDataReader.
                        Rueck = IntMyDataReader(myDataReader, LStr_Spaltenname);
                    }
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_read", ex);
                    throw;
                }
            }
            catch (Exception)
            {
                // This outer catch rethrows without logging, because the inner catch has already
                // logged errors from the read.
                throw;
            }
            finally
            {
                conClose(conWarClosed, con);
            }
            return Rueck;
        }


        /// <summary>
        /// Datenbankbefehl ausgeben
        /// SQLServerCe-Version
        /// </summary>
        /// <param name="LStrSQL"></param>
        /// <param name="LStr_Spaltenname"></param>
        /// <param name="con"></param>
        /// <returns>Integer-Inhalt aus einer Zeile</returns>
        private static int read(String LStrSQL, String LStr_Spaltenname, SqlCeConnection con, FIMANMandant LMandant)
        {
            int Rueck = 0;
            SqlCeCommand cmd = new SqlCeCommand();
            cmd.Connection = con;
            bool conWarClosed = false;
            try
            {
                GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                conWarClosed = conOpen(con);
                try
                {
                    SqlCeDataReader myDataReader = cmd.ExecuteReader();
                    while (myDataReader.Read())
                    {
                        Rueck = IntMyDataReader(myDataReader,
                                                LStr_Spaltenname);
                    }
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_read", ex);
                    throw;
                }
            }
            catch (Exception ex)
            {
                // Errors from the inner block are logged twice, once by the inner catch and once
                // here.
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_read", ex);
                throw;
            }
            finally
            {
                conClose(conWarClosed, con);
            }
            return Rueck;
        }


        /// <summary>
        /// Datenbankbefehl ausgeben
        /// </summary>
        /// <param name="LStrSQL"></param>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        public static int Read(String LStrSQL, String LStr_Spaltenname, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            int Rueck = 0;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        SqlConnection conSql = GetConnectionSql(LSQLServer);
                        Rueck = read(LStrSQL, LStr_Spaltenname, conSql, LMandant);
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        SqlCeConnection conSqlCe = GetConnectionSqlCe(LSQLServer);
                        Rueck = read(LStrSQL, LStr_Spaltenname, conSqlCe, LMandant);
                        break;
                    case DatenbankFormat.keineDatenbank_0:
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:Read", ex);
                throw;
            }
            // 0 is returned both for no database and for a missing or NULL value.
            return Rueck;
        }


        /// <summary>
        /// Datenbank komprimieren
        /// </summary>
        /// <param name="LStr_DBName"></param>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        public static bool Komprimieren(String LStr_DBName, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Status = false;
            // The name goes straight into DBCC SHRINKFILE, so it must be a logical file name or
            // file id of the current database. It is not quoted here.
            String StrProzedur = "DBCC SHRINKFILE(" + LStr_DBName + ")";
            try
            {
                // On SqlCe the Compact engine shrinks the database file instead of running DBCC.
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        SqlConnection conSql = GetConnectionSql(LSQLServer);
                        // DBausfuehren wraps the statement in a transaction. Anything run through
                        // komprimieren therefore has to be allowed inside a user transaction on
                        // the server.
                        Status = komprimieren(StrProzedur, conSql, LMandant);
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        SqlCeConnection conSqlCe = GetConnectionSqlCe(LSQLServer);
                        using (SqlCeEngine engine = new SqlCeEngine(conSqlCe.ConnectionString))
                        {
                            engine.Shrink();
                        }
                        Status = true;
                        break;
                    case DatenbankFormat.keineDatenbank_0:
                        break;
                }

            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:Komprimieren", ex);
                throw;
            }
            return Status;
        }


        /// <summary>
        /// Datenbankbefehl ausgeben
        /// </summary>
        /// <param name="LStrSQL"></param>
        /// <param name="con"></param>
        /// <returns></returns>
        private static bool komprimieren(String LStrSQL, SqlConnection con, FIMANMandant LMandant)
        {
            return DBausfuehren(LStrSQL, con, LMandant);
        }


        /// <summary>
        /// Datenbankbefehl ausgeben
        /// </summary>
        /// <param name="LStrSQL"></param>
        /// <param name="con"></param>
        /// <returns></returns>
        private static bool komprimieren(String LStrSQL, SqlCeConnection con, FIMANMandant LMandant)
        {
            return DBausfuehren(LStrSQL, con, LMandant);
        }


        /// <summary>
        /// Den -Parameter
        /// </summary>
        /// <param name="ParameterName"></param>
        /// <param name="value"></param>
        /// <returns></returns>
        public static SqlCeParameter Parameter(string ParameterName, Object value)
        {
            SqlCeParameter obj = new SqlCeParameter();
            try
            {
                //code.Begin
                obj.ParameterName = ParameterName;
                obj.Value = value;
                //code.End
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_SqlCeParameter", ex);
                throw;
            }
            return obj;
        }


        /// <summary>
        /// Den -Parameter
        /// </summary>
        /// <param name="ParameterName"></param>
        ///<param name="type"></param>
        /// <param name="value"></param>
        /// <returns></returns>
        public static DbParameter Parameter(string ParameterName, DbType type, SQLDatenbank LSQLServer, Object value)
        {
            // The provider type comes from the format. It is null for keineDatenbank_0, and
            // setting the name then throws a NullReferenceException, which is logged and rethrown.
            DbParameter obj = Parameter(LSQLServer);
            try
            {
                obj.ParameterName = ParameterName;
                obj.DbType = type;
                obj.Value = value;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_DbParameter", ex);
                throw;
            }
            return obj;
        }
        public static DbParameter Parameter(string ParameterName, DbType type, SQLDatenbank LSQLServer, Object value, int size)
        {
            DbParameter obj = Parameter(LSQLServer);
            try
            {
                obj.ParameterName = ParameterName;
                obj.DbType = type;
                obj.Value = value;
                obj.Size = size;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_DbParameter", ex);
                throw;
            }
            return obj;
        }
        /// <summary>
        /// Den -Parameter
        /// </summary>
        /// <param name="ParameterName"></param>
        /// <param name="value"></param>
        /// <returns></returns>
        public static SqlParameter Parameter(string ParameterName, SqlDbType type, Object value)
        {
            SqlParameter obj = new SqlParameter();
            try
            {
                //code.Begin
                obj.ParameterName = ParameterName;
                obj.SqlDbType = type;
                obj.Value = value;
                //code.End
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_SqlParameter", ex);
                throw;
            }
            return obj;
        }
        public static SqlParameter Parameter(string ParameterName, SqlDbType type, Object value,
            int size)
        {
            SqlParameter obj = new SqlParameter();
            try
            {
                //code.Begin
                obj.ParameterName = ParameterName;
                obj.SqlDbType = type;
                // Size is set before Value. For variable-length types, a Value longer than Size is
                // cut to Size when the command runs.
                obj.Size = size;
                obj.Value = value;
                //code.End
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_SqlParameterS", ex);
                throw;
            }
            return obj;
        }





        /// <summary>
        /// Überprüft, ob Tabelle in der Datenbank existiert
        /// </summary>
        /// <param name="LStr_TableName"></param>
        /// <returns>Bool</returns>
        public static bool TabelleExist(String LStr_TableName, SQLDatenbank LSQLServer)
        {
            bool ExistMyTable = false;
            System.Data.Common.DbConnection myCon = null;
            // For keineDatenbank_0 myCon stays null, and setting its ConnectionString throws a
            // NullReferenceException, which is logged and rethrown.
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                    myCon = new SqlConnection();
                    break;
                case DatenbankFormat.SQLCompact_5:
                    myCon = new SqlCeConnection();
                    break;
                case DatenbankFormat.keineDatenbank_0:
                    break;
            }

            try
            {
                DataTable Tabelle;
                string myConnectionString = DatenbankProvider_Access(LSQLServer, false);
                myCon.ConnectionString = myConnectionString;
                // This opens the connection directly, not through conOpen, so the extra
                // open-failure logging does not run here.
                myCon.Open();
                // The name is compared exactly and with case, against the TABLE_NAME column of the
                // provider's "Tables" schema collection.
                Tabelle = myCon.GetSchema("Tables");
                for (int i = 0; i < Tabelle.Rows.Count; i++)
                {
                    if (Tabelle.Rows[i]["TABLE_NAME"].ToString() == LStr_TableName)
                    {
                        ExistMyTable = true;
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_TabelleExist", ex);
                throw;
            }
            finally
            {
                if (myCon != null)
                {
                    myCon.Dispose();
                }
            }
            return ExistMyTable;
        }


        /// <summary>
        /// Datenbankbefehl ausgeben
        /// </summary>
        /// <param name="LStr_SQL"></param>
        /// <param name="con"></param>
        /// <returns></returns>
        private static bool Datenbank_Befehl(String LStr_SQL, SqlConnection con, FIMANMandant LMandant)
        {
            bool Status = false;
            try
            {
                // Open is called without a state check, so the connection passed in must be
                // closed. An already open one makes Open throw.
                con.Open();
                SqlCommand cmd = new SqlCommand();
                cmd.Connection = con;
                GetTimeout(cmd, LMandant);
                cmd.CommandText = LStr_SQL;
                // No transaction is used, unlike DBausfuehren. The statement runs in autocommit
                // mode and the connection is closed in the finally block.
                cmd.ExecuteNonQuery();
                Status = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank_Datenbank_Befehl", ex);
                // Same alert pattern as in conOpen for SqlConnection, keyed on a German
                // transport-level error text. The mail is sent before the original exception is
                // rethrown.
                string str_FIMAN_letzter_Mindestbuchungsjahr = "Fehler auf Übertragungsebene beim Empfang von Ergebnissen vom Server. (provider: Shared Memory Provider, error: 0 - Die Pipe wurde beendet";
                if ((ex.Message.IndexOf(str_FIMAN_letzter_Mindestbuchungsjahr) > 0))
                {
                    // The header depends on the global GSQLServer being set. If it is null, the
                    // mail step throws instead of the database error.
                    string mail_Header = "FIMAN Datenbank-Fehler " + GSQLServer.SQLServerName;
                    string mail_body = str_FIMAN_letzter_Mindestbuchungsjahr;
                    FIMANMail.Mail_checken("Fehler", FIMANMail.GStr_eMail_SMTP, FIMANMail.GStr_eMail_SMTP_Port,
                        FIMANMail.GBoo_eMail_SMTP_SSL, FIMANMail.GStr_eMail_Absender, FIMANMail.GStr_eMail_AbsenderKennwort,
                        Konstanten.NewsEmpfaenger(), mail_Header, mail_body, false);
                }
                throw;
            }
            finally
            {
                con.Close();
            }
            return Status;
        }

        /// <summary>
        /// Datenbankbefehl ausgeben
        /// </summary>
        /// <param name="LStr_SQL"></param>
        /// <param name="con"></param>
        /// <returns></returns>
        private static bool Datenbank_Befehl(String LStr_SQL, List<System.Data.Common.DbParameter> ParameterListe, DbConnection con,
            FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool Status = false;
            try
            {
                con.Open();
                // Command returns null for keineDatenbank_0. The Open above would already have
                // failed on the null connection from GetConnection in that case.
                DbCommand cmd = Command(LSQLServer);
                // Each incoming parameter is copied into a new provider-specific one with the same
                // name, type and value. This lets generic DbParameter lists work for both
                // SqlClient and SqlCe. Size and direction are not copied.
                ParameterListe.ForEach(row =>
                {
                    cmd.Parameters
                    .Add(Parameter(row.ParameterName,
                    row.DbType,
                    LSQLServer,
                    row.Value));
                }
                );
                cmd.Connection = con;
                if (cmd is SqlCeCommand)
                {
                    GetTimeout((SqlCeCommand)cmd, LMandant);
                }
                else
                {
                    GetTimeout(cmd, LMandant);
                }
                cmd.CommandText = LStr_SQL;
                cmd.ExecuteNonQuery();
                Status = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_Befehl", ex);
                throw;
            }
            finally
            {
                if (con != null)
                {
                    con.Close();
                }
            }
            return Status;
        }

        /// <summary>
        /// Datenbankbefehl ausgeben
        /// </summary>
        /// <param name="LStr_SQL"></param>
        /// <param name="con"></param>
        /// <returns></returns>
        private static bool Datenbank_Befehl(String LStr_SQL, SqlCeConnection con, FIMANMandant LMandant)
        {
            bool Status = false;
            try
            {
                con.Open();
                SqlCeCommand cmd = new SqlCeCommand();
                cmd.Connection = con;
                GetTimeout(cmd, LMandant);
                cmd.CommandText = LStr_SQL;
                cmd.ExecuteNonQuery();
                Status = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_Befehl", ex);
                throw;
            }
            finally
            {
                con.Close();
            }
            return Status;
        }

        /// <summary>
        /// Datenbankbefehl ausgeben
        /// </summary>
        /// <param name="LStr_SQL"></param>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        public static bool Datenbank_Befehl(String LStr_SQL, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Status = false;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        SqlConnection conSql = GetConnectionSql(LSQLServer);
                        Status = Datenbank_Befehl(LStr_SQL, conSql, LMandant);
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        SqlCeConnection conSqlCe = GetConnectionSqlCe(LSQLServer);
                        Status = Datenbank_Befehl(LStr_SQL, conSqlCe, LMandant);
                        break;
                    case DatenbankFormat.keineDatenbank_0:
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:Datenbank_Befehl", ex);
                throw;
            }
            return Status;
        }

        /// <summary>
        /// Datenbankbefehl ausgeben
        /// </summary>
        /// <param name="LStr_SQL"></param>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        public static bool Datenbank_Befehl(String LStr_SQL, List<System.Data.Common.DbParameter> ParameterListe, SQLDatenbank LSQLServer,
            FIMANMandant LMandant)
        {
            bool Status = false;
            try
            {
                // GetConnection yields a closed connection of the type that fits the format. The
                // private overload opens it.
                System.Data.Common.DbConnection dbconn = GetConnection(LSQLServer);
                Status = Datenbank_Befehl(LStr_SQL, ParameterListe, dbconn, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:Datenbank_Befehl", ex);
                throw;
            }
            return Status;
        }

        /// <summary>
        /// 
        /// </summary>
        /// <returns></returns>
        public static SqlCeCommand Datenbank_openSqlCe(SQLDatenbank LSQLServer)
        {
            SqlCeCommand scCmd = new SqlCeCommand();
            try
            {
                SqlCeConnection LCN = GetConnectionSqlCe(LSQLServer);
                // The connection is opened here and handed over with the command. The caller owns
                // it and must close it with CloseDB.
                LCN.Open();
                scCmd.Connection = LCN;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_openSqlCe", ex);
                throw;
            }
            return scCmd;
        }

        /// <summary>
        /// 
        /// </summary>
        /// <returns></returns>
        public static SqlCommand Datenbank_openSql(SQLDatenbank LSQLServer)
        {
            SqlCommand scCmd = new SqlCommand();
            try
            {
                SqlConnection LCN = GetConnectionSql(LSQLServer);
                LCN.Open();
                scCmd.Connection = LCN;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_openSql", ex);
                throw;
            }
            return scCmd;
        }

        /// <summary>
        /// 
        /// </summary>
        /// <param name="cmd"></param>
        public static void CloseDB(SqlCommand cmd)
        {
            try
            {
                // Anything other than Closed is closed, including Broken. This is unlike conClose,
                // which depends on an ownership flag.
                if (cmd.Connection.State != ConnectionState.Closed)
                {
                    cmd.Connection.Close();
                }
            }
            catch (Exception ex)
            {
                // Catch
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:CloseDB:Sql", ex);
                throw;
            }
        }

        /// <summary>
        /// 
        /// </summary>
        /// <param name="cmd"></param>
        public static void CloseDB(SqlCeCommand cmd)
        {
            try
            {
                if (cmd.Connection.State != ConnectionState.Closed)
                {
                    cmd.Connection.Close();
                }
            }
            catch (Exception ex)
            {
                // Catch
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:CloseDB:SqlCe", ex);
                throw;
            }
        }


        internal static string VersionsCheckLesen(ENUMs.ENU_DBTest LVersion, string LStr_Mandant, FIMANMandant LMandant)
        {
            // The stored schema version is read from the local registry profile under
            // "DatenbankVersion_" plus the client name, with the enum name as key. Empty means
            // nothing is stored.
            return INI.Read("DatenbankVersion_" + LStr_Mandant, LVersion.ToString(), "",
                INI.INIPROFIL.LOKAL_Registry_0, LMandant);
        }


        /// <summary>
        /// Überprüfen der Datenbank in Bezug zur aktuellen Version
        /// </summary>
        /// <param name="LVersion"></param>
        internal static void VersionsCheckSchreiben(ENUMs.ENU_DBTest LVersion, string LStr_Version, string LStr_Mandant, bool LBoo_Neuanlage,
            string LStr_BuchungsJahr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Newly created databases skip this, so the version is written only for existing ones.
            if (!LBoo_Neuanlage)
            {
                INI.Write("DatenbankVersion_" + LStr_Mandant, LVersion.ToString(), LStr_Version,
                    INI.INIPROFIL.LOKAL_Registry_0, LMandant);
                // The registry entry is written first, then the record in the database, so a
                // failure there leaves the registry updated.
                Speichern_Datensatz_GrunddatenDB_Mindestversion(LStr_BuchungsJahr, LSQLServer, LStr_Version, LMandant);
            }
        }



        private static string Lesen_Datensatz_GrunddatenDB(string LStr_Buchungsjahr, string Key, string LStr_Vorgabe,
            SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            FIMANBuchungsjahr bj = new FIMANBuchungsjahr();
            var LString = LStr_Vorgabe;

            try
            {
                // The default is returned when no record exists for the key and booking year.
                if (bj.Read(Key, LStr_Buchungsjahr, LSQLServer, LMandant))
                {
                    LString = bj.bjText;
                }
            }
            catch (Exception)
            {
                throw;
            }
            return LString;
        }


        private static void Speichern_Datensatz_GrunddatenDB_Mindestversion(string LStr_Buchungsjahr, SQLDatenbank LSQLServer, string LStr_Version, FIMANMandant LMandant)
        {
            try
            {
                // The stored "KontoauszugVersion" decides whether "MindestVersion" is added or
                // changed. A missing record gives "0", which is not empty, so the change path is
                // taken. The trimmed text is also kept in FIMANProgramm.Mindestversion.
                FIMANProgramm.Mindestversion = (Lesen_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "KontoauszugVersion", "0",
                    LSQLServer, LMandant)).Trim(' ');
                // Only a stored record with blank text leads to a plain add.
                if (FIMANProgramm.Mindestversion == "")
                {
                    Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "MindestVersion", LStr_Version, false,
                        LSQLServer, LMandant);
                }
                else
                {
                    Speichern_Datensatz_GrunddatenDB(LStr_Buchungsjahr, "MindestVersion", LStr_Version, true,
                        LSQLServer, LMandant);
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:Speichern_Datensatz_GrunddatenDB_Mindestversion", ex);
                throw;
            }
        }


        private static void Speichern_Datensatz_GrunddatenDB(string LStr_Buchungsjahr, string Key, string Inhalt, bool nurAendern, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            FIMANBuchungsjahr bj = new FIMANBuchungsjahr();
            try
            {
                if (nurAendern)
                {
                    Speichern_Datensatz_GrunddatenDB_aendern(bj, LStr_Buchungsjahr, Key, Inhalt, LSQLServer, LMandant);
                }
                else
                {
                    Speichern_Datensatz_GrunddatenDB_hinzufuegen(bj, LStr_Buchungsjahr, Key, Inhalt, LSQLServer, LMandant);
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Speichern_Datensatz_GrunddatenDB", ex);
                throw;
            }
        }



        private static bool Speichern_Datensatz_GrunddatenDB_hinzufuegen(FIMANBuchungsjahr bj, string LStr_Buchungsjahr,
                               string Key, string Inhalt, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Boo_OK = false;
            try
            {
                bj.bjBuchungsjahr = LStr_Buchungsjahr;
                bj.bjKey = Key;
                bj.bjText = Inhalt;
                Boo_OK = bj.Add(false, LSQLServer, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Speichern_Datensatz_GrunddatenDB_hinzufuegen", ex);
                throw;
            }
            return Boo_OK;
        }



        private static bool Speichern_Datensatz_GrunddatenDB_aendern(FIMANBuchungsjahr bj, string LStr_Buchungsjahr,
            string Key, string Inhalt, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Boo_OK = false;

            try
            {
                // Read fills bj when the key exists for this booking year. Otherwise the record is
                // added, so this path also works when nothing is stored yet.
                if (bj.Read(Key, LStr_Buchungsjahr, LSQLServer, LMandant))
                {
                    bj.bjBuchungsjahr = LStr_Buchungsjahr;
                    bj.bjKey = Key;
                    bj.bjText = Inhalt;
                    Boo_OK = bj.Change(LSQLServer, LMandant);
                }
                else
                {
                    bj.bjBuchungsjahr = LStr_Buchungsjahr;
                    bj.bjKey = Key;
                    bj.bjText = Inhalt;
                    Boo_OK = bj.Add(false, LSQLServer, LMandant);
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Speichern_Datensatz_GrunddatenDB_aendern", ex);
                throw;
            }
            return Boo_OK;
        }



        /// <summary>
        /// Type Safe SQLDataAdapter für Open Source Datenbank
        /// Database Sicherung auslösen, wenn das geänderte Teil später verwendet werden soll
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <param name="LStr_SQL"></param>
        /// <param name="con"></param>
        /// <returns></returns>
        public static DbDataAdapter DataAdapter(SQLDatenbank LSQLServer, String LStr_SQL,
                                                             DbConnection con)
        {
            DbDataAdapter Db_SqlCompactAdapter = null;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        // The adapter gets only the connection string, not the connection object.
                        // It opens and closes its own connection, so the state of con does not
                        // matter.
                        Db_SqlCompactAdapter = new SqlDataAdapter(LStr_SQL, con.ConnectionString);
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        Db_SqlCompactAdapter = new SqlCeDataAdapter(LStr_SQL, con.ConnectionString);
                        break;
                    case DatenbankFormat.keineDatenbank_0:
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:DataAdapter", ex);
                throw;
            }
            return Db_SqlCompactAdapter;
        }



        /// <summary>
        /// SQLCommandBuilder
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        public static DbCommandBuilder CommandBuilder(SQLDatenbank LSQLServer)
        {
            DbCommandBuilder objCommand = null;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        objCommand = new SqlCommandBuilder();
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        objCommand = new SqlCeCommandBuilder();
                        break;
                    case DatenbankFormat.keineDatenbank_0:
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:CommandBuilder", ex);
                throw;
            }
            return objCommand;
        }


        /// <summary>
        /// SQLCommandBuilder
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <param name="da"></param>
        /// <returns></returns>
        public static DbCommandBuilder CommandBuilder(SQLDatenbank LSQLServer, System.Data.Common.DbDataAdapter da)
        {
            DbCommandBuilder objCommand = CommandBuilder(LSQLServer);
            // The builder creates insert, update and delete commands from the adapter's select.
            // The select must return a key column for update and delete.
            objCommand.DataAdapter = da;
            return objCommand;
        }


        /// <summary>
        /// SQLCommand
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        public static DbCommand Command(SQLDatenbank LSQLServer)
        {
            DbCommand objCommand = null;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        objCommand = new SqlCommand();
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        objCommand = new SqlCeCommand();
                        break;
                    case DatenbankFormat.keineDatenbank_0:
                        break;
                }
            }
            catch (Exception)
            {
                throw;
            }
            // For keineDatenbank_0 the result is null, and callers that use it without a check
            // throw.
            return objCommand;
        }


        /// <summary>
        /// SQLParameter
        /// </summary>
        /// <returns></returns>
        public static DbParameter Parameter(SQLDatenbank LSQLServer)
        {
            DbParameter objCommand = null;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        objCommand = new SqlParameter();
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        objCommand = new SqlCeParameter();
                        break;
                    case DatenbankFormat.keineDatenbank_0:
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:Parameter", ex);
                throw;
            }
            return objCommand;
        }

        public static DbConnection Connection(SQLDatenbank LSQLServer, string ConnString)
        {
            DbConnection objCommand = null;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        objCommand = new SqlConnection(ConnString);
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        objCommand = new SqlCeConnection(ConnString);
                        break;
                    case DatenbankFormat.keineDatenbank_0:
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:Connection", ex);
                throw;
            }
            // A keineDatenbank_0 format gives null rather than a connection. GetConnection passes
            // that on unchanged.
            return objCommand;
        }



        /// <summary>
        /// Feststellen, ob die Verbindung geöffnet ist oder nicht
        /// </summary>
        /// <param name="Cnn"></param>
        /// <returns></returns>
        public static bool IsOpen(System.Data.SqlClient.SqlConnection Cnn)
        {
            bool retVal = false;
            try
            {
                // A null connection counts as not open, and no exception is thrown.
                if ((Cnn != null))
                {
                    // Open is tested as a flag, so the combined states that contain Open also
                    // count.
                    retVal = (Cnn.State & ConnectionState.Open) == ConnectionState.Open;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:IsOpen", ex);
                throw;
            }
            return retVal;
        }


        /// <summary>
        /// Verbindungsaufbau zum Server
        /// </summary>
        /// <param name="LSQLServer"></param>
        public static SqlConnection ConnectServer(SQLDatenbank LSQLServer)
        {
            string Databasename = LSQLServer.SQLServerDatabaseName;

            System.Data.SqlClient.SqlConnection Cnnserver = GetConnectionSql(LSQLServer);
            try
            {
                if (Cnnserver != null)
                {
                    try
                    {
                        conOpen(Cnnserver);
                        // The "DataBases" schema collection lists every database on the server.
                        // The flag becomes true only if one matches the configured name exactly.
                        DataTable mmyTable = Cnnserver.GetSchema("DataBases");
                        // The server name is overwritten with the DataSource reported by the
                        // connection, so later connection strings use that exact form.
                        LSQLServer.SQLServerName = Cnnserver.DataSource;
                        LSQLServer.SQLServerFIMANgefunden = false;
                        foreach (DataRow row in mmyTable.Rows)
                        {
                            if (Convert.ToString(row["database_name"]) == Databasename)
                            {
                                LSQLServer.SQLServerFIMANgefunden = true;
                            }
                        }
                    }
                    catch (Exception ex)
                    {
                        FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:ConnectServer", ex);
                        throw;
                    }
                    finally
                    {
                        // The connection is always closed here. The returned object is closed and
                        // can be opened again by the caller.
                        Cnnserver.Close();
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:ConnectServer", ex);
                throw;
            }

            return Cnnserver;
        }

        /// <summary>
        /// SQL-Server
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        public static bool SQL_Server_FIMAN_anlegen(SQLDatenbank LSQLServer)
        {
            bool Boo_passt = false;

            string ConnectionString = "";

            if (LSQLServer.SQLServerintegrierteSicherheit)
            {
                // CREATE DATABASE runs against master, because the target database does not exist
                // yet. This builds its own connection string instead of using
                // DatenbankProvider_Access, which would point at the new database.
                ConnectionString = "Server=" + LSQLServer.SQLServerName + ";Integrated Security=true;database=master";
            }
            else
            {
                ConnectionString = "Server=" + LSQLServer.SQLServerName + ";user=" + LSQLServer.SQLServerUsername + ";pwd=" + LSQLServer.SQLServerUserPW + ";database=master";
            }

            System.Data.SqlClient.SqlConnection sqlConn = new System.Data.SqlClient.SqlConnection(ConnectionString);

            // Doubling ']' keeps the name inside the bracketed identifier. A name like a]b becomes
            // [a]]b]. A null name turns into an empty string, which the server rejects.
            string LStr_DatabaseName = (LSQLServer.SQLServerDatabaseName ?? "").Replace("]", "]]");
            System.Data.SqlClient.SqlCommand myCommand = new System.Data.SqlClient.SqlCommand("CREATE DATABASE [" + LStr_DatabaseName + "]", sqlConn);

            try
            {
                sqlConn.Open();
                myCommand.ExecuteNonQuery();
                Boo_passt = true;
            }
            catch (Exception ex)
            {
                Boo_passt = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:SQL_Server_FIMAN_anlegen", ex);
                throw;
            }
            finally
            {
                if (sqlConn.State != ConnectionState.Closed) { sqlConn.Close(); }
            }
            return Boo_passt;
        }

        /// <summary>
        /// Create_DB_SQLCompact
        /// </summary>
        /// <param name="LStr_Pfad"></param>
        /// <param name="LStr_Dateiname_ohneEndung"></param>
        /// <returns></returns>
        public static bool Create_DB_SQLCompact(string LStr_Pfad, string LStr_Dateiname_ohneEndung,
            SQLDatenbank LSQLServer)
        {
            bool Boo_passt = false;

            string LStr_Pf = Helper.QualifyPath(LStr_Pfad) + LStr_Dateiname_ohneEndung + ".SDF";
            try
            {
                // An existing file is never overwritten. In that case the method returns false
                // without error.
                if (!(System.IO.File.Exists(LStr_Pf)))
                {
                    SqlCeEngine engine = new SqlCeEngine();
                    // The engine's connection string uses "DataSource" with no space. The file
                    // name is the path plus name plus ".SDF", the same as in
                    // DatenbankProvider_Access.
                    try
                    {
                        engine.LocalConnectionString = "DataSource = " + LStr_Pf;
                        engine.CreateDatabase();
                    }
                    finally
                    {
                        engine.Dispose();
                    }
                    Boo_passt = true;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:Create_DB_SQLCompact", ex);
                throw;
            }
            return Boo_passt;
        }





        /// <summary>
        /// Datenbanknamen in association zu ENU_DATENBANKFORMAT ausgeben
        /// </summary>
        /// <param name="LFor_DatenbankArt"></param>
        /// <returns></returns>
        public static string DatenbankArt(DatenbankFormat LFor_DatenbankArt)
        {
            string LStr_DatenbankArt = "";
            try
            {
                // SQLite_6 has a display name here, but no connection, command or parameter branch
                // elsewhere in this class.
                switch (LFor_DatenbankArt)
                {
                    case DatenbankFormat.keineDatenbank_0:
                        LStr_DatenbankArt = "keine Datenbank zugewiesen";  //'0
                        break;
                    case DatenbankFormat.SQL2005Express_1:
                        LStr_DatenbankArt = "SQL Express";   //'1
                        break;
                    case DatenbankFormat.SQL2005Server_2:
                        LStr_DatenbankArt = "SQL Server"; //'2
                        break;
                    case DatenbankFormat.SQLCompact_5:
                        LStr_DatenbankArt = "SQL Compact"; //'5
                        break;
                    case DatenbankFormat.SQLite_6:
                        LStr_DatenbankArt = "SQL Lite"; //'6
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbank:DatenbankArt", ex);
                throw;
            }
            return LStr_DatenbankArt;
        }

        #endregion
        /// <summary>
        /// This is the platform line break, which is "\r\n" on Windows.
        /// </summary>
        public static string GStr_ET_Return = System.Environment.NewLine; //Chr(13) & Chr(10)
        public static string GCStr_SQLServerName_Express = @"localhost\SQLEXPRESS";
        #region class properties
        #region property NR

        /// <summary>
        /// Row 
        /// </summary>
        private long _NR;
        /// <summary>
        /// The instance properties hold one row of the table-size list built by auslesen. The
        /// static members serve as the data access helpers.
        /// </summary>
        public long NR
        {
            get { return _NR; }
            set { _NR = value; }
        }
        #endregion
        #region property TableName

        /// <summary>
        /// Datenbank-Tabelle
        /// </summary>
        private string _TableName;
        public string TableName
        {
            get { return _TableName; }
            set { _TableName = value; }
        }
        #endregion
        #region property SchemaName
        /// <summary>
        /// Datenbank-Schema
        /// </summary>

        private string _SchemaName;
        public string SchemaName
        {
            get { return _SchemaName; }
            set { _SchemaName = value; }
        }
        #endregion
        #region property RowCounts


        private long _RowCounts;
        public long RowCounts
        {
            get { return _RowCounts; }
            set { _RowCounts = value; }
        }


        #endregion
        #region property TotalSpaceKB


        private long _TotalSpaceKB;
        public long TotalSpaceKB
        {
            get { return _TotalSpaceKB; }
            set { _TotalSpaceKB = value; }
        }
        #endregion
        #region property UsedSpaceKB


        private long _UsedSpaceKB;
        public long UsedSpaceKB
        {
            get { return _UsedSpaceKB; }
            set { _UsedSpaceKB = value; }
        }
        #endregion
        #region property UnusedSpaceKB


        private long _UnusedSpaceKB;
        public long UnusedSpaceKB
        {
            get { return _UnusedSpaceKB; }
            set { _UnusedSpaceKB = value; }
        }
        #endregion

        #endregion
    }
}
