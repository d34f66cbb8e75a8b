using System;
using System.Collections.Generic;
using System.Data.Common;
using System.Data.SqlClient;
using System.Data.SqlServerCe;
using System.Linq;
using System.Windows.Forms;

namespace FIMAN
{
    /// <summary>
    /// Zugriff auf die Datenbank Tabelle INTRADAY
    /// </summary>
    public class FIMANIntraday
    {
        public int NR { get; set; }
        public int NR_AKTIE { get; set; }
        public string AKTIE { get; set; }
        public string WKN { get; set; }
        public string ISIN { get; set; }
        public DateTime DATUM { get; set; }
        public double KURSCLOSE { get; set; }
        public double KURSOPEN { get; set; }
        public double KURSHIGH { get; set; }
        public double KURSLOW { get; set; }
        public double UMSATZ { get; set; }
        public double SPLITTINGFAKTOR { set; get; }
        public string WAEHRUNG { get; set; }


        /// <summary>
        /// Removes every INTRADAY row, for all shares, whose DATUM is at or before the cutoff.
        /// Returns whatever FIMANDatenbank.Datenbank_Befehl reports; any exception is logged and
        /// rethrown.
        /// </summary>
        public static bool Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool bX = false;
            try
            {
                // The cutoff is the current local time minus four days, time of day included. Run
                // at 10:30 on the 10th, it deletes everything up to 10:30 on the 6th, so rows from
                // later on the 6th survive until a later run.
                var LDat_Datum = DateTime.Now.AddDays(-4);

                // The log line shows only the date part of the cutoff, so the exact time used in
                // the comparison is not visible there.
                FIMANLogging.WriteInfoZeile_FIMAN(Konstanten.Programmname(), "INFO", "FIMANIntraday_delete: Intraday-Löschen bis zum Zeitraum:" + $"{LDat_Datum:yyyy-MM-dd}", "");
                string cmdText = @"Delete from INTRADAY where DATUM <= @Datum";
                List<DbParameter> parameterList = new List<DbParameter>();
                parameterList.Add(FIMANDatenbank.Parameter("@Datum", System.Data.DbType.DateTime, LSQLServer, LDat_Datum));

                bX = FIMANDatenbank.Datenbank_Befehl(cmdText, parameterList, LSQLServer, LMandant);
            }
            catch (Exception E)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIntraday_delete", E);
                // Rethrows after logging, so callers get the exception and never see a false
                // return for a database error.
                throw;
            }

            return bX;
        }

        /// <summary>
        /// Read
        /// </summary>
        /// <param name="LInt_NR_AKTIE"></param>
        /// <param name="LDat_Datum"></param>
        /// <param name="LSQLServer"></param>
        /// <param name="LMandant"></param>
        /// <returns></returns>
        public bool Read(int LInt_NR_AKTIE, DateTime LDat_Datum, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Equality on DATUM makes the ORDER BY matter only when several rows share the same
            // timestamp. In that case the private Read overwrites the properties for each row, and
            // the last row read wins.
            string LStr_SQL = @"Select * from INTRADAY where NR_AKTIE=@Nr_Aktie and DATUM =@Datum order by DATUM DESC";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> parameterListe = new List<DbParameter>();
            parameterListe.Add(FIMANDatenbank.Parameter("@Nr_Aktie", System.Data.DbType.Int32, LSQLServer, LInt_NR_AKTIE));
            parameterListe.Add(FIMANDatenbank.Parameter("@Datum", System.Data.DbType.DateTime, LSQLServer, LDat_Datum));

            return Read(LStr_SQL, parameterListe, con, LMandant, LSQLServer);
        }

        /// <summary>
        ///  IntradayListe preparieren
        /// </summary>
        /// <param name="con"></param>
        /// <param name="ParameterListe"></param>
        /// <param name="LStrSQL"></param>
        /// <returns></returns>
        private static List<FIMANIntraday> ReadListe(string LStrSQL, List<DbParameter> ParameterListe, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            List<FIMANIntraday> myList = new List<FIMANIntraday>();
            DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);
            myCommand.Connection = con;
            bool LokaleVerbindung = false;
            try
            {
                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                myCommand.CommandText = LStrSQL;
                foreach (DbParameter myPara in ParameterListe)
                {
                    // The parameters are rebuilt from name, type and value rather than added
                    // directly. The caller's DbParameter objects therefore never get attached to
                    // this command's collection.
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter(myPara.ParameterName, myPara.DbType, LSQLServer, myPara.Value));
                }
                // Opening happens after the command is fully prepared. LokaleVerbindung stays
                // false if conOpen throws, so the finally block does not close a connection this
                // method did not open.
                LokaleVerbindung = FIMANDatenbank.conOpen(con);

                // The reader is never disposed here. It is left to conClose to release it along
                // with the connection.
                DbDataReader myDataReader = myCommand.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANIntraday oElement = new FIMANIntraday();
                    // Auslesen always returns true, so every row read is added to the list.
                    if (oElement.Auslesen(myDataReader)) myList.Add(oElement);
                }
            }
            catch (Exception E)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIntraday_readListe", E);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LokaleVerbindung, con);
            }
            return myList;
        }
        /// <summary>
        ///  IntradayListe preparieren
        /// </summary>
        /// <param name="con"></param>
        /// <param name="ParameterListe"></param>
        /// <param name="LStrSQL"></param>
        /// <returns></returns>
        private static List<FIMANIntraday> ReadListe(string LStrSQL, List<SqlParameter> ParameterListe, SqlConnection con, FIMANMandant LMandant)
        {
            List<FIMANIntraday> myList = new List<FIMANIntraday>();
            SqlCommand myCommand = new SqlCommand();
            myCommand.Connection = con;
            bool LokaleVerbindung = false;
            try
            {
                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                myCommand.CommandText = LStrSQL;
                foreach (SqlParameter myPara in ParameterListe)
                {
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter(myPara.ParameterName, myPara.SqlDbType, myPara.Value));
                }
                LokaleVerbindung = FIMANDatenbank.conOpen(con);

                SqlDataReader myDataReader = myCommand.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANIntraday oElement = new FIMANIntraday();
                    if (oElement.Auslesen(myDataReader)) myList.Add(oElement);
                }
            }
            catch (Exception E)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIntraday_readListe", E);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LokaleVerbindung, con);
            }
            return myList;
        }
        /// <summary>
        ///  IntradayListe preparieren
        /// </summary>
        /// <param name="con"></param>
        /// <param name="ParameterListe"></param>
        /// <param name="LStrSQL"></param>
        /// <returns></returns>
        private static List<FIMANIntraday> ReadListe(string LStrSQL, List<SqlCeParameter> ParameterListe, SqlCeConnection con, FIMANMandant LMandant)
        {
            List<FIMANIntraday> myList = new List<FIMANIntraday>();
            SqlCeCommand myCommand = new SqlCeCommand();
            myCommand.Connection = con;
            bool LokaleVerbindung = false;
            try
            {
                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                myCommand.CommandText = LStrSQL;
                foreach (SqlCeParameter myPara in ParameterListe)
                {
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter(myPara.ParameterName, myPara.Value));
                }
                LokaleVerbindung = FIMANDatenbank.conOpen(con);

                SqlCeDataReader myDataReader = myCommand.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANIntraday oElement = new FIMANIntraday();
                    if (oElement.Auslesen(myDataReader)) myList.Add(oElement);
                }
            }
            catch (Exception E)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIntraday_readListe", E);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LokaleVerbindung, con);
            }
            return myList;
        }

        /// <summary>
        /// Read List
        /// </summary>
        /// <param name="LInt_NR_AKTIE">Nr Aktie</param>
        /// <param name="LSQLServer"></param>
        /// <param name="LMandant"></param>
        /// <returns></returns>
        public static List<FIMANIntraday> ReadListeNrAktieKursclose(int LInt_NR_AKTIE, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANIntraday> myList = new List<FIMANIntraday>();
            try
            {
                // TOP 1 is accepted by both SQL Server and SQL Server Compact, so the same text
                // serves both backends.
                string LStr_SQL = @"Select TOP 1 * from INTRADAY where NR_AKTIE=@Nr_Aktie AND KURSCLOSE >0 order by DATUM DESC";
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                List<DbParameter> parameterListe = new List<DbParameter>();
                parameterListe.Add(FIMANDatenbank.Parameter("@Nr_Aktie", System.Data.DbType.Int32, LSQLServer, LInt_NR_AKTIE));
                myList = ReadListe(LStr_SQL, parameterListe, con, LMandant, LSQLServer);
            }
            catch (Exception E)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIntraday_readListeNrAktieKurclose", E);
                throw;
            }
            return myList;
        }
        /// <summary>
        /// Read List
        /// </summary>
        /// <param name="LInt_NR_AKTIE">Nr Aktie</param>
        /// <param name="LDat_DatumVon"> Von Datum</param>
        /// <param name="LDat_DatumBis"> Datum Bis</param>
        /// <param name="LSQLServer"></param>
        /// <param name="LMandant"></param>
        /// <returns></returns>
        public static List<FIMANIntraday> ReadListeNrAktie(int LInt_NR_AKTIE, DateTime LDat_DatumVon, DateTime LDat_DatumBis, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANIntraday> myList = new List<FIMANIntraday>();
            try
            {
                // Both bounds are inclusive and compared with their time parts. A DatumBis of
                // midnight therefore excludes the rest of that day.
                string LStr_SQL = @"Select* from INTRADAY where NR_AKTIE = @Nr_Aktie and DATUM >= @DatumVon and Datum <=@DatumBis order by DATUM DESC";
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                List<DbParameter> parameterListe = new List<DbParameter>();
                parameterListe.Add(FIMANDatenbank.Parameter("@Nr_Aktie", System.Data.DbType.Int32, LSQLServer, LInt_NR_AKTIE));
                parameterListe.Add(FIMANDatenbank.Parameter("@DatumVon", System.Data.DbType.DateTime, LSQLServer, LDat_DatumVon));
                parameterListe.Add(FIMANDatenbank.Parameter("@DatumBis", System.Data.DbType.DateTime, LSQLServer, LDat_DatumBis));
                myList = ReadListe(LStr_SQL, parameterListe, con, LMandant, LSQLServer);
            }
            catch (Exception E)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIntraday_readListeNrAktie", E);
                throw;
            }
            return myList;
        }
        /// <summary>
        ///  Read List
        /// </summary>
        /// <param name="LInt_NR_AKTIE"></param>
        /// <param name="LStr_Aktienfirma"></param>
        /// <param name="LStr_ISIN"></param>
        /// <param name="LStr_WKN"></param>
        /// <param name="LDat_DatumVon"></param>
        /// <param name="LDat_DatumBis"></param>
        /// <param name="LSQLServer"></param>
        /// <param name="LMandant"></param>
        /// <returns></returns>
        public static List<FIMANIntraday> ReadListe(int LInt_NR_AKTIE, string LStr_Aktienfirma, string LStr_ISIN, string LStr_WKN, DateTime LDat_DatumVon, DateTime LDat_DatumBis, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANIntraday> myList = new List<FIMANIntraday>();
            try
            {
                // A null string parameter compares as unknown in SQL and matches nothing, so that
                // identifier simply drops out of the OR. The date filter still applies to every
                // match.
                string LStr_SQL = @"Select* from INTRADAY where (NR_AKTIE = @Nr_Aktie OR AKTIE = @AKTIENFIRMA OR ISIN = @ISIN OR WKN = @WKN) and DATUM >= @Datum_von and DATUM <= @Datum_bis order by DATUM DESC";
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                List<DbParameter> parameterListe = new List<DbParameter>();
                parameterListe.Add(FIMANDatenbank.Parameter("@Nr_Aktie", System.Data.DbType.Int32, LSQLServer, LInt_NR_AKTIE));
                parameterListe.Add(FIMANDatenbank.Parameter("@AKTIENFIRMA", System.Data.DbType.String, LSQLServer, LStr_Aktienfirma));
                parameterListe.Add(FIMANDatenbank.Parameter("@ISIN", System.Data.DbType.String, LSQLServer, LStr_ISIN));
                parameterListe.Add(FIMANDatenbank.Parameter("@WKN", System.Data.DbType.String, LSQLServer, LStr_WKN));
                parameterListe.Add(FIMANDatenbank.Parameter("@Datum_von", System.Data.DbType.DateTime, LSQLServer, LDat_DatumVon));
                parameterListe.Add(FIMANDatenbank.Parameter("@Datum_bis", System.Data.DbType.DateTime, LSQLServer, LDat_DatumBis));
                myList = ReadListe(LStr_SQL, parameterListe, con, LMandant, LSQLServer);
            }
            catch (Exception E)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIntraday_readListe", E);
                throw;
            }
            return myList;
        }

        /// <summary>
        /// read
        /// </summary>
        /// <param name="con"></param>
        /// <param name="ParameterListe"></param>
        /// <param name="LStr_SQL"></param>
        /// <param name="LMandant"></param>
        /// <returns></returns>
        private bool Read(string LStr_SQL, List<DbParameter> ParameterListe, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool ret = false;
            var myCommand = FIMANDatenbank.Command(LSQLServer);
            myCommand.Connection = con;
            bool LokaleVerbindung = false;
            try
            {
                myCommand.CommandText = LStr_SQL;
                // The timeout is set after CommandText here, while ReadListe sets it before.
                // Either order works because the command has not run yet.
                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                foreach (DbParameter myPara in ParameterListe)
                {
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter(myPara.ParameterName, myPara.DbType, LSQLServer, myPara.Value));
                }
                LokaleVerbindung = FIMANDatenbank.conOpen(con);

                DbDataReader myDataReader = myCommand.ExecuteReader();
                while (myDataReader.Read())
                {
                    ret = Auslesen(myDataReader);
                }
            }
            catch (Exception E)
            {
                // Has no effect on the outcome, because the throw that follows leaves the method
                // without returning ret.
                ret = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIntraday_read", E);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LokaleVerbindung, con);
            }
            return ret;
        }
        /// <summary>
        /// read
        /// </summary>
        /// <param name="con"></param>
        /// <param name="ParameterListe"></param>
        /// <param name="LStr_SQL"></param>
        /// <param name="LMandant"></param>
        /// <returns></returns>
        private bool Read(string LStr_SQL, List<SqlParameter> ParameterListe, SqlConnection con, FIMANMandant LMandant)
        {
            bool ret = false;
            var myCommand = new SqlCommand();
            myCommand.Connection = con;
            bool LokaleVerbindung = false;
            try
            {
                myCommand.CommandText = LStr_SQL;
                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                foreach (SqlParameter myPara in ParameterListe)
                {
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter(myPara.ParameterName, myPara.SqlDbType, myPara.Value));
                }
                LokaleVerbindung = FIMANDatenbank.conOpen(con);

                SqlDataReader myDataReader = myCommand.ExecuteReader();
                while (myDataReader.Read())
                {
                    ret = Auslesen(myDataReader);
                }
            }
            catch (Exception E)
            {
                ret = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIntraday_read", E);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LokaleVerbindung, con);
            }
            return ret;
        }
        /// <summary>
        /// read
        /// </summary>
        /// <param name="con"></param>
        /// <param name="ParameterListe"></param>
        /// <param name="LStr_SQL"></param>
        /// <param name="LMandant"></param>
        /// <returns></returns>
        private bool Read(string LStr_SQL, List<SqlCeParameter> ParameterListe, SqlCeConnection con, FIMANMandant LMandant)
        {
            bool ret = false;
            var myCommand = new SqlCeCommand();
            myCommand.Connection = con;
            bool LokaleVerbindung = false;
            try
            {
                myCommand.CommandText = LStr_SQL;
                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                foreach (SqlCeParameter myPara in ParameterListe)
                {
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter(myPara.ParameterName, myPara.Value));
                }
                LokaleVerbindung = FIMANDatenbank.conOpen(con);

                SqlCeDataReader myDataReader = myCommand.ExecuteReader();
                while (myDataReader.Read())
                {
                    ret = Auslesen(myDataReader);
                }
            }
            catch (Exception E)
            {
                ret = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIntraday_read", E);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LokaleVerbindung, con);
            }
            return ret;
        }
        /// <summary>
        /// Auslesen
        /// </summary>
        /// <param name="myDataReader"></param>
        /// <returns></returns>
        private bool Auslesen(DbDataReader myDataReader)
        {
            NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
            NR_AKTIE = FIMANDatenbank.IntMyDataReader(myDataReader, "NR_AKTIE");
            AKTIE = FIMANDatenbank.StringMyDataReader(myDataReader, "AKTIE");
            WKN = FIMANDatenbank.StringMyDataReader(myDataReader, "WKN");
            ISIN = FIMANDatenbank.StringMyDataReader(myDataReader, "ISIN");
            DATUM = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM");
            KURSCLOSE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSCLOSE");
            KURSOPEN = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSOPEN");
            KURSHIGH = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSHIGH");
            KURSLOW = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSLOW");
            UMSATZ = FIMANDatenbank.DoubleMyDataReader(myDataReader, "UMSATZ");
            SPLITTINGFAKTOR = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SPLITTINGFAKTOR");
            WAEHRUNG = FIMANDatenbank.StringMyDataReader(myDataReader, "WAEHRUNG");
            return true;
        }
        /// <summary>
        /// Auslesen
        /// </summary>
        /// <param name="myDataReader"></param>
        /// <returns></returns>
        private bool Auslesen(SqlDataReader myDataReader)
        {
            NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
            NR_AKTIE = FIMANDatenbank.IntMyDataReader(myDataReader, "NR_AKTIE");
            AKTIE = FIMANDatenbank.StringMyDataReader(myDataReader, "AKTIE");
            WKN = FIMANDatenbank.StringMyDataReader(myDataReader, "WKN");
            ISIN = FIMANDatenbank.StringMyDataReader(myDataReader, "ISIN");
            DATUM = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM");
            KURSCLOSE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSCLOSE");
            KURSOPEN = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSOPEN");
            KURSHIGH = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSHIGH");
            KURSLOW = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSLOW");
            UMSATZ = FIMANDatenbank.DoubleMyDataReader(myDataReader, "UMSATZ");
            SPLITTINGFAKTOR = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SPLITTINGFAKTOR");
            WAEHRUNG = FIMANDatenbank.StringMyDataReader(myDataReader, "WAEHRUNG");
            return true;
        }
        /// <summary>
        /// Auslesen
        /// </summary>
        /// <param name="myDataReader"></param>
        /// <returns></returns>
        private bool Auslesen(SqlCeDataReader myDataReader)
        {
            NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
            NR_AKTIE = FIMANDatenbank.IntMyDataReader(myDataReader, "NR_AKTIE");
            AKTIE = FIMANDatenbank.StringMyDataReader(myDataReader, "AKTIE");
            WKN = FIMANDatenbank.StringMyDataReader(myDataReader, "WKN");
            ISIN = FIMANDatenbank.StringMyDataReader(myDataReader, "ISIN");
            DATUM = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM");
            KURSCLOSE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSCLOSE");
            KURSOPEN = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSOPEN");
            KURSHIGH = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSHIGH");
            KURSLOW = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSLOW");
            UMSATZ = FIMANDatenbank.DoubleMyDataReader(myDataReader, "UMSATZ");
            SPLITTINGFAKTOR = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SPLITTINGFAKTOR");
            WAEHRUNG = FIMANDatenbank.StringMyDataReader(myDataReader, "WAEHRUNG");
            return true;
        }

    }
}
