using System;
using System.Collections.Generic;
using System.Data.Common;
using System.Data;

namespace FIMAN
{
  /// <summary>
  /// One stake held by a parent company (HAUPT_*) in a subsidiary (TOCHTER_*). Prozent is the share
  /// size, and NR is the row identity assigned by the database.
  /// </summary>
  public class FIMANAktienBeteiligungen
  {
    public int NR { get; set; }
    public string HAUPT_ISIN { get; set; }
    public string HAUPT_KENNNR { get; set; }
    public string HAUPT_TICKER { get; set; }
    public string HAUPT_NAME { get; set; }
    public string TOCHTER_ISIN { get; set; } 
    public string TOCHTER_KENNNR { get; set; }
    public string TOCHTER_TICKER { get; set; }
    public string TOCHTER_NAME { get; set; }
    public DateTime Datum { get; set; }
    public double Prozent { get; set; }

    public FIMANAktienBeteiligungen()
        {
        }
    /// <summary>
    /// Saves this instance as a new row in AKTIEN_VERBINDUNGEN. NR is not part of the insert, and
    /// it is set from the generated identity.
    /// </summary>
    public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Add(con, LMandant, LSQLServer);
        }

    private bool Add(DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool RetVal = false;
            // The INSERT and SCOPE_IDENTITY run as one batch, so ExecuteScalar returns the
            // identity created by this insert. That value is written back into NR, so after a
            // successful Add the instance refers to the stored row.
            string Stringy = "INSERT INTO [AKTIEN_VERBINDUNGEN] ( HAUPT_ISIN, HAUPT_KENNNR, HAUPT_TICKER, HAUPT_NAME, TOCHTER_ISIN, TOCHTER_KENNNR, TOCHTER_TICKER, TOCHTER_NAME, Datum, Prozent) Values (@HAUPT_ISIN,@HAUPT_KENNNR,@HAUPT_TICKER,@HAUPT_NAME,@TOCHTER_ISIN,@TOCHTER_KENNNR,@TOCHTER_TICKER,@TOCHTER_NAME,@Datum,@Prozent); SELECT SCOPE_IDENTITY();";
            DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);
            myCommand.CommandText = Stringy;
            myCommand.Connection = con;

            bool Esta = false;
            try
            {
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@HAUPT_ISIN", DbType.String, LSQLServer, HAUPT_ISIN));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@HAUPT_KENNNR", DbType.String, LSQLServer, HAUPT_KENNNR));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@HAUPT_TICKER", DbType.String, LSQLServer, HAUPT_TICKER));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@HAUPT_NAME", DbType.String, LSQLServer, HAUPT_NAME));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@TOCHTER_ISIN", DbType.String, LSQLServer, TOCHTER_ISIN));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@TOCHTER_KENNNR", DbType.String, LSQLServer, TOCHTER_KENNNR));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@TOCHTER_TICKER", DbType.String, LSQLServer, TOCHTER_TICKER));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@TOCHTER_NAME", DbType.String, LSQLServer, TOCHTER_NAME));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Datum", DbType.DateTime, LSQLServer, Datum));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Prozent", DbType.Double, LSQLServer, Prozent));
                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                Esta = FIMANDatenbank.conOpen(con);
                // Convert.ToInt32 is used because SCOPE_IDENTITY comes back as a decimal rather
                // than an int. For example, 42.0 becomes 42.
                NR = Convert.ToInt32(myCommand.ExecuteScalar());
                RetVal = true;
            }
            catch (Exception e)
            {
                // The error is logged and rethrown, so a failed Add never returns false to the
                // caller. A false return is only reachable if the rethrow is taken out.
                RetVal = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVerbindungen_Add", e);
                throw;
            }
            finally
            {
                // Esta records whether conOpen opened the connection here. It is handed to
                // conClose so the connection is closed only when this method opened it, which
                // leaves a connection the caller had already opened still open.
                FIMANDatenbank.conClose(Esta, con);
            }
            return RetVal;
        }


    /// <summary>
    /// Loads the row whose eight identifying columns all equal the given values. Returns true if at
    /// least one row matched.
    /// </summary>
    public bool Read(string LStr_HAUPT_ISIN, string LStr_HAUPT_KENNNR, string LStr_HAUPT_TICKER, string LStr_HAUPT_NAME, string LStr_TOCHTER_ISIN, string LStr_TOCHTER_KENNNR, string LStr_TOCHTER_TICKER, string LStr_TOCHTER_Name, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Read(LStr_HAUPT_ISIN, LStr_HAUPT_KENNNR, LStr_HAUPT_TICKER, LStr_HAUPT_NAME, LStr_TOCHTER_ISIN, LStr_TOCHTER_KENNNR, LStr_TOCHTER_TICKER, LStr_TOCHTER_Name, con, LMandant, LSQLServer);
        }

    private bool Read(string LStr_HAUPT_ISIN, string LStr_HAUPT_KENNNR, string LStr_HAUPT_TICKER, string LStr_HAUPT_NAME, string LStr_TOCHTER_ISIN, string LStr_TOCHTER_KENNNR, string LStr_TOCHTER_TICKER, string LStr_TOCHTER_Name, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool RetVal = false;

            DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);
            myCommand.Connection = con;
            bool Esta = false;
            try
            {
                // Every column must match exactly, including HAUPT_NAME and TOCHTER_NAME. A null
                // argument never matches under SQL '=', so such a call finds no row and returns
                // false.
                string Stringy = "Select * " +
                                    "from [AKTIEN_VERBINDUNGEN] " +
                                    "WHERE  HAUPT_ISIN      =@HAUPT_ISIN        " +
                                    "AND    HAUPT_KENNNR    =@HAUPT_KENNNR      " +
                                    "AND    HAUPT_TICKER    =@HAUPT_TICKER      " +
                                    "AND    HAUPT_NAME      =@HAUPT_NAME        " +
                                    "AND    TOCHTER_ISIN    =@TOCHTER_ISIN      " +
                                    "AND    TOCHTER_KENNNR  =@TOCHTER_KENNNR    " +
                                    "AND    TOCHTER_TICKER  =@TOCHTER_TICKER    " +
                                    "AND    TOCHTER_NAME    =@TOCHTER_NAME       ";

                myCommand.CommandText = Stringy;
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@HAUPT_ISIN", DbType.String, LSQLServer, LStr_HAUPT_ISIN));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@HAUPT_KENNNR", DbType.String, LSQLServer, LStr_HAUPT_KENNNR));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@HAUPT_TICKER", DbType.String, LSQLServer, LStr_HAUPT_TICKER));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@HAUPT_NAME", DbType.String, LSQLServer, LStr_HAUPT_NAME));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@TOCHTER_ISIN", DbType.String, LSQLServer, LStr_TOCHTER_ISIN));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@TOCHTER_KENNNR", DbType.String, LSQLServer, LStr_TOCHTER_KENNNR));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@TOCHTER_TICKER", DbType.String, LSQLServer, LStr_TOCHTER_TICKER));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@TOCHTER_NAME", DbType.String, LSQLServer, LStr_TOCHTER_Name));

                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                Esta = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = myCommand.ExecuteReader();
                // If several rows match, each one overwrites the properties of the last, so the
                // instance ends up holding the last row the reader returned. RetVal stays false
                // when no row matches, and the properties then keep their earlier values.
                while (myDataReader.Read())
                {
                    NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                    HAUPT_ISIN = FIMANDatenbank.StringMyDataReader(myDataReader, "HAUPT_ISIN");
                    HAUPT_KENNNR = FIMANDatenbank.StringMyDataReader(myDataReader, "HAUPT_KENNNR");
                    HAUPT_TICKER = FIMANDatenbank.StringMyDataReader(myDataReader, "HAUPT_TICKER");
                    HAUPT_NAME = FIMANDatenbank.StringMyDataReader(myDataReader, "HAUPT_NAME");
                    TOCHTER_ISIN = FIMANDatenbank.StringMyDataReader(myDataReader, "TOCHTER_ISIN");
                    TOCHTER_KENNNR = FIMANDatenbank.StringMyDataReader(myDataReader, "TOCHTER_KENNNR");
                    TOCHTER_TICKER = FIMANDatenbank.StringMyDataReader(myDataReader, "TOCHTER_TICKER");
                    TOCHTER_NAME = FIMANDatenbank.StringMyDataReader(myDataReader, "TOCHTER_NAME");
                    Datum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Datum");
                    Prozent = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Prozent");
                    RetVal = true;
                }
            }
            catch (Exception e)
            {
                RetVal = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVerbindungen_Read", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(Esta, con);
            }
            return RetVal;
        }

        /// <summary>
        /// Lists stakes where any parent or subsidiary key, ISIN or ticker matches its LIKE
        /// pattern. Names and the date are not searched.
        /// </summary>
        public static List<FIMANAktienBeteiligungen> ReadListe(string LStr_Haupt_KENNNR, string LStr_HAUPT_ISIN, string LStr_HAUPT_TICKER, string LStr_TOCHTER_KENNNR, string LStr_TOCHTER_ISIN, string LStr_TOCHTER_TICKER, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANAktienBeteiligungen> AktienListe = new List<FIMANAktienBeteiligungen>();
            // The conditions are joined with OR, so a row is returned when any single pattern
            // matches. Passing "%" for one argument returns every row whose column is not null,
            // whatever the others hold. The result is ordered by Prozent descending, so the
            // largest stakes come first.
            string Stringy = "Select * " +
                                "from [AKTIEN_VERBINDUNGEN] " +
                                "WHERE HAUPT_KENNNR like @Haupt_KENNNR      " +
                                "OR HAUPT_ISIN      like @HAUPT_ISIN        " +
                                "OR HAUPT_TICKER    like @HAUPT_TICKER      " +
                                "OR TOCHTER_KENNNR  like @TOCHTER_KENNNR    " +
                                "OR TOCHTER_ISIN    like @TOCHTER_ISIN      " +
                                "OR TOCHTER_TICKER  like @TOCHTER_TICKER    " +
                                "ORDER by PROZENT   DESC";

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> ListeAPara = new List<DbParameter>();
            ListeAPara.Add(FIMANDatenbank.Parameter("@Haupt_KENNNR", DbType.String, LSQLServer, LStr_Haupt_KENNNR));
            ListeAPara.Add(FIMANDatenbank.Parameter("@HAUPT_ISIN", DbType.String, LSQLServer, LStr_HAUPT_ISIN));
            ListeAPara.Add(FIMANDatenbank.Parameter("@HAUPT_TICKER", DbType.String, LSQLServer, LStr_HAUPT_TICKER));
            ListeAPara.Add(FIMANDatenbank.Parameter("@TOCHTER_KENNNR", DbType.String, LSQLServer, LStr_TOCHTER_KENNNR));
            ListeAPara.Add(FIMANDatenbank.Parameter("@TOCHTER_ISIN", DbType.String, LSQLServer, LStr_TOCHTER_ISIN));
            ListeAPara.Add(FIMANDatenbank.Parameter("@TOCHTER_TICKER", DbType.String, LSQLServer, LStr_TOCHTER_TICKER));

            return ReadListe(Stringy, con, ListeAPara, LSQLServer, LMandant);
        }

    private static List<FIMANAktienBeteiligungen> ReadListe(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANAktienBeteiligungen> Liste = new List<FIMANAktienBeteiligungen>();

            DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);
            myCommand.Connection = con;
            bool Esta = false;
            try
            {
                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                myCommand.CommandText = LStrSQL;
                foreach (DbParameter p in ParameterListe)
                {
                    // Each parameter is rebuilt through FIMANDatenbank.Parameter from its name,
                    // type and value rather than added as is, so the command always gets a
                    // parameter created for this LSQLServer.
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter(p.ParameterName, p.DbType, LSQLServer, p.Value));
                }
                Esta = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = myCommand.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANAktienBeteiligungen aBet = new FIMANAktienBeteiligungen();
                    // A row goes into the list only when Auslesen returns true. Because Auslesen
                    // rethrows on failure, one bad row stops the whole read.
                    if (aBet.Auslesen(myDataReader))
                    {
                        Liste.Add(aBet);
                    }
                }
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVerbindungen_ReadListe", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(Esta, con);
            }
            return Liste;
        }

    /// <summary>
    /// Copies the current reader row into this instance. It either returns true or throws, and it
    /// never returns false.
    /// </summary>
    private bool Auslesen(DbDataReader myDataReader)
        {
            bool RetVal = false;
            try
            {
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                HAUPT_ISIN = FIMANDatenbank.StringMyDataReader(myDataReader, "HAUPT_ISIN");
                HAUPT_KENNNR = FIMANDatenbank.StringMyDataReader(myDataReader, "HAUPT_KENNNR");
                HAUPT_TICKER = FIMANDatenbank.StringMyDataReader(myDataReader, "HAUPT_TICKER");
                HAUPT_NAME = FIMANDatenbank.StringMyDataReader(myDataReader, "HAUPT_NAME");
                TOCHTER_ISIN = FIMANDatenbank.StringMyDataReader(myDataReader, "TOCHTER_ISIN");
                TOCHTER_KENNNR = FIMANDatenbank.StringMyDataReader(myDataReader, "TOCHTER_KENNNR");
                TOCHTER_TICKER = FIMANDatenbank.StringMyDataReader(myDataReader, "TOCHTER_TICKER");
                TOCHTER_NAME = FIMANDatenbank.StringMyDataReader(myDataReader, "TOCHTER_NAME");
                Datum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Datum");
                Prozent = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Prozent");
                RetVal = true;
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVerbindungen_Auslesen", e);
                throw;
            }
            return RetVal;
        }
    }
}
