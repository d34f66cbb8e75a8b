using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;

namespace FIMAN
{
    /// <summary>
    /// One entry of the intraday favourite lists (table FavoritenWerte): the share and its latest price.
    /// </summary>
    public class KursWert
    {
        public int NR { get; set; }
        public int NR_AKTIE { get; set; }
        public int AKTIENART { get; set; }
        public string AKTIE { get; set; }
        public DateTime DATUM { get; set; }
        public DateTime DATUM_ALT { get; set; }
        public string ISIN { get; set; }
        public string WKN { get; set; }
        public string TICKER { get; set; }
        public string WAEHRUNG { get; set; }
        public string IntradayConsorsbank { get; set; }
        public string IntradayYahoo { get; set; }
        public double KURSCLOSE { get; set; }
        public double KURSOPEN { get; set; }
        public double KURSHIGH { get; set; }
        public double KURSLOW { get; set; }
        public double KURS_ALT { get; set; }
        public double UMSATZ { get; set; }
        public double SPLITTINGFAKTOR { get; set; }
        public string Provider { get; set; }

        /// <summary>
        /// Takes the newest intraday price of the share into the entry; without one the entry stays as it is.
        /// </summary>
        public static KursWert Intraday_Listen_Wert(KursWert LKursWert, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANIntraday> liste = FIMANIntraday.ReadListeNrAktieKursclose(LKursWert.NR_AKTIE, LSQLServer, LMandant);
            if (liste.Count > 0)
            {
                FIMANIntraday kurs = liste[0];
                LKursWert.DATUM = kurs.DATUM;
                LKursWert.KURSCLOSE = kurs.KURSCLOSE;
                LKursWert.KURSOPEN = kurs.KURSOPEN;
                LKursWert.KURSHIGH = kurs.KURSHIGH;
                LKursWert.KURSLOW = kurs.KURSLOW;
                LKursWert.UMSATZ = kurs.UMSATZ;
            }
            return LKursWert;
        }

        /// <summary>
        /// Writes the entry as one intraday price row (table INTRADAY) of share NR_AKTIE.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                string cmdText = "Insert into INTRADAY (NR_AKTIE, AKTIE, WKN, ISIN, DATUM, KURSCLOSE, KURSOPEN, KURSHIGH, KURSLOW, UMSATZ, SPLITTINGFAKTOR)"
                    + " values (@NR_AKTIE, @AKTIE, @WKN, @ISIN, @DATUM, @KURSCLOSE, @KURSOPEN, @KURSHIGH, @KURSLOW, @UMSATZ, @SPLITTINGFAKTOR)";
                var p = new List<DbParameter>
                {
                    FIMANDatenbank.Parameter("@NR_AKTIE", DbType.Int32, LSQLServer, NR_AKTIE),
                    FIMANDatenbank.Parameter("@AKTIE", DbType.String, LSQLServer, Help.LaengePruefung(AKTIE, 40)),
                    FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, Help.LaengePruefung(WKN, 20)),
                    FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, Help.LaengePruefung(ISIN, 20)),
                    FIMANDatenbank.Parameter("@DATUM", DbType.DateTime, LSQLServer, DATUM),
                    FIMANDatenbank.Parameter("@KURSCLOSE", DbType.Double, LSQLServer, KURSCLOSE),
                    FIMANDatenbank.Parameter("@KURSOPEN", DbType.Double, LSQLServer, KURSOPEN),
                    FIMANDatenbank.Parameter("@KURSHIGH", DbType.Double, LSQLServer, KURSHIGH),
                    FIMANDatenbank.Parameter("@KURSLOW", DbType.Double, LSQLServer, KURSLOW),
                    FIMANDatenbank.Parameter("@UMSATZ", DbType.Double, LSQLServer, UMSATZ),
                    FIMANDatenbank.Parameter("@SPLITTINGFAKTOR", DbType.Double, LSQLServer, SPLITTINGFAKTOR)
                };
                return FIMANDatenbank.Datenbank_Befehl(cmdText, p, LSQLServer, LMandant);
            }
            catch (Exception E)
            {
                FIMANLogging.WriteErrorLog("ERROR", "KursWert_Add", E);
                throw;
            }
        }

        /// <summary>
        /// Number of entries stored for favourite list LInt_Liste (column Y of FavoritenWerte).
        /// </summary>
        public static int Intraday_Listen_MengenAbfrage(int LInt_Liste, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);
            myCommand.Connection = con;
            bool LokaleVerbindung = false;
            try
            {
                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                myCommand.CommandText = "Select COUNT(*) from FavoritenWerte where Y=@Y";
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Y", DbType.Int32, LSQLServer, LInt_Liste));
                LokaleVerbindung = FIMANDatenbank.conOpen(con);
                return Convert.ToInt32(myCommand.ExecuteScalar());
            }
            catch (Exception E)
            {
                FIMANLogging.WriteErrorLog("ERROR", "KursWert_Intraday_Listen_MengenAbfrage", E);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LokaleVerbindung, con);
            }
        }

        /// <summary>
        /// Puts every stored entry into its slot [X, Y] of the favourite lists and returns the lists.
        /// </summary>
        public static KursWert[,] LoadFrom(KursWert[,] LKursWerte, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);
            myCommand.Connection = con;
            bool LokaleVerbindung = false;
            try
            {
                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                myCommand.CommandText = "Select * from FavoritenWerte order by Y, X";
                LokaleVerbindung = FIMANDatenbank.conOpen(con);
                DbDataReader r = myCommand.ExecuteReader();
                while (r.Read())
                {
                    int x = FIMANDatenbank.IntMyDataReader(r, "X"), y = FIMANDatenbank.IntMyDataReader(r, "Y");
                    if (x < 0 || x >= LKursWerte.GetLength(0) || y < 0 || y >= LKursWerte.GetLength(1)) continue;
                    LKursWerte[x, y] = new KursWert
                    {
                        NR = FIMANDatenbank.IntMyDataReader(r, "NR"),
                        NR_AKTIE = FIMANDatenbank.IntMyDataReader(r, "NR_AKTIE"),
                        AKTIENART = FIMANDatenbank.IntMyDataReader(r, "AKTIENART"),
                        AKTIE = FIMANDatenbank.StringMyDataReader(r, "AKTIENNAME"),
                        DATUM = FIMANDatenbank.DatetimeMyDataReader(r, "DATUM"),
                        DATUM_ALT = FIMANDatenbank.DatetimeMyDataReader(r, "DATUM_ALT"),
                        ISIN = FIMANDatenbank.StringMyDataReader(r, "ISIN"),
                        WKN = FIMANDatenbank.StringMyDataReader(r, "WKN"),
                        TICKER = FIMANDatenbank.StringMyDataReader(r, "TICKER"),
                        WAEHRUNG = FIMANDatenbank.StringMyDataReader(r, "WAEHRUNG"),
                        IntradayConsorsbank = FIMANDatenbank.StringMyDataReader(r, "IntradayConsorsbank"),
                        IntradayYahoo = FIMANDatenbank.StringMyDataReader(r, "IntradayYahoo"),
                        KURSCLOSE = FIMANDatenbank.DoubleMyDataReader(r, "KURSCLOSE"),
                        KURSOPEN = FIMANDatenbank.DoubleMyDataReader(r, "KURSOPEN"),
                        KURS_ALT = FIMANDatenbank.DoubleMyDataReader(r, "KURS_ALT"),
                        UMSATZ = FIMANDatenbank.DoubleMyDataReader(r, "UMSATZ"),
                        SPLITTINGFAKTOR = FIMANDatenbank.DoubleMyDataReader(r, "SPLITTINGFAKTOR")
                    };
                }
            }
            catch (Exception E)
            {
                FIMANLogging.WriteErrorLog("ERROR", "KursWert_LoadFrom", E);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LokaleVerbindung, con);
            }
            return LKursWerte;
        }

        /// <summary>
        /// Replaces the stored favourites by every filled slot [X, Y] of the lists; false if a row could not be written.
        /// </summary>
        public static bool SaveAs(KursWert[,] LKursWerte, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                bool bX = FIMANDatenbank.Datenbank_Befehl("Delete from FavoritenWerte", new List<DbParameter>(), LSQLServer, LMandant);
                string cmdText = "Insert into FavoritenWerte (NR_AKTIE, AKTIENART, AKTIENNAME, DATUM, DATUM_ALT, ISIN, IntradayConsorsbank, IntradayYahoo, KURSCLOSE, KURSOPEN, KURS_ALT, SPLITTINGFAKTOR, TICKER, UMSATZ, WAEHRUNG, WKN, X, Y)"
                    + " values (@NR_AKTIE, @AKTIENART, @AKTIENNAME, @DATUM, @DATUM_ALT, @ISIN, @IntradayConsorsbank, @IntradayYahoo, @KURSCLOSE, @KURSOPEN, @KURS_ALT, @SPLITTINGFAKTOR, @TICKER, @UMSATZ, @WAEHRUNG, @WKN, @X, @Y)";
                for (int y = 0; y < LKursWerte.GetLength(1); y++)
                    for (int x = 0; x < LKursWerte.GetLength(0); x++)
                    {
                        KursWert w = LKursWerte[x, y];
                        if (w == null) continue;
                        var p = new List<DbParameter>
                        {
                            FIMANDatenbank.Parameter("@NR_AKTIE", DbType.Int32, LSQLServer, w.NR_AKTIE),
                            FIMANDatenbank.Parameter("@AKTIENART", DbType.Int32, LSQLServer, w.AKTIENART),
                            FIMANDatenbank.Parameter("@AKTIENNAME", DbType.String, LSQLServer, Help.LaengePruefung(w.AKTIE, 40)),
                            FIMANDatenbank.Parameter("@DATUM", DbType.DateTime, LSQLServer, w.DATUM),
                            FIMANDatenbank.Parameter("@DATUM_ALT", DbType.DateTime, LSQLServer, w.DATUM_ALT),
                            FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, w.ISIN ?? ""),
                            FIMANDatenbank.Parameter("@IntradayConsorsbank", DbType.String, LSQLServer, w.IntradayConsorsbank ?? ""),
                            FIMANDatenbank.Parameter("@IntradayYahoo", DbType.String, LSQLServer, w.IntradayYahoo ?? ""),
                            FIMANDatenbank.Parameter("@KURSCLOSE", DbType.Double, LSQLServer, w.KURSCLOSE),
                            FIMANDatenbank.Parameter("@KURSOPEN", DbType.Double, LSQLServer, w.KURSOPEN),
                            FIMANDatenbank.Parameter("@KURS_ALT", DbType.Double, LSQLServer, w.KURS_ALT),
                            FIMANDatenbank.Parameter("@SPLITTINGFAKTOR", DbType.Double, LSQLServer, w.SPLITTINGFAKTOR),
                            FIMANDatenbank.Parameter("@TICKER", DbType.String, LSQLServer, w.TICKER ?? ""),
                            FIMANDatenbank.Parameter("@UMSATZ", DbType.Double, LSQLServer, w.UMSATZ),
                            FIMANDatenbank.Parameter("@WAEHRUNG", DbType.String, LSQLServer, Help.LaengePruefung(w.WAEHRUNG, 3)),
                            FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, w.WKN ?? ""),
                            FIMANDatenbank.Parameter("@X", DbType.Int32, LSQLServer, x),
                            FIMANDatenbank.Parameter("@Y", DbType.Int32, LSQLServer, y)
                        };
                        bX = FIMANDatenbank.Datenbank_Befehl(cmdText, p, LSQLServer, LMandant) && bX;
                    }
                return bX;
            }
            catch (Exception E)
            {
                FIMANLogging.WriteErrorLog("ERROR", "KursWert_SaveAs", E);
                throw;
            }
        }
    }
}
