using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using System.Data.SqlServerCe;
using System.Windows.Forms;
using static FIMAN.Help;
using static FIMAN.Helper;

namespace FIMAN
{
#pragma warning disable CS0649 // Feld wird nie zugewiesen, und trägt demzufolge immer den Standardwert "null".
#pragma warning disable IDE0044, IDE1006 // Änderungsvorschlag "readonly"
    public class FIMANAktienKurs
    {
        private string mAKTIENFIRMA;
        public long NR { get; set; }
        public long NR_Aktien { get; set; }

        /// <summary>
        /// The setter cuts names to 40 characters, the AKTIENFIRMA column size. A null value throws
        /// at Length.
        /// </summary>
        public string AKTIENFIRMA
        {
            get => mAKTIENFIRMA;
            set
            {
                mAKTIENFIRMA = value;
                if (mAKTIENFIRMA.Length > 40)
                {
                    mAKTIENFIRMA = mAKTIENFIRMA.Substring(0, 40);
                }
            }
        }

        public string WKN { get; set; }
        public string ISIN { get; set; }
        public string TICKER { get; set; }
        public string TICKER2 { get; set; }
        public string SUCHNAME { get; set; }
        public string PROVIDER { get; set; }
        public string Info { get; set; }
        public double KursClose { get; set; }
        public double KursCloseBereinigt { get; set; }
        public double KursCloseUnbereinigt { get; set; }
        public double Kurs30 { get; set; }
        public double KursOpen { get; set; }
        public double KursHigh { get; set; }
        public double KursLow { get; set; }
        public double Eurofaktor { get; set; }
        public double Umsatz { get; set; }
        public double SPLITTINGFAKTOR { get; set; }
        public double DATUM { get; set; }
        public DateTime KursDatum { get; set; }
        public string ERSATZ1 { get; set; }
        public string ERSATZ2 { get; set; }
        public string Waehrung { get; set; }
        public string Ausgabeaufschlag { get; set; }
        public string UID { get; set; }
        //Datenbankkontakt
        public SQLDatenbank SQLServer { get; set; }
        //2019 Berechnung Kursveränderung
        public int KursArt { get; set; }
        public string IntradayYahoo { get; set; }
        public double adj_high { get; set; }
        public double adj_low { get; set; }
        public double adj_close { get; set; }
        public double adj_open { get; set; }
        public double adj_volume { get; set; }
        public double split_factor { get; set; }
        public double dividend { get; set; }
        public string exchange { get; set; }
        //End Kursveränderung
        public FIMANAktienKurs()
        {
        }

        public static bool DeleteWKN(double LDou_Datum_von, double LDou_Datum_bis, string LStr_WKN, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool LBoo_rückmeldung = false;
            try
            {
                // The dates are written into the SQL text. ToString uses the current culture, and
                // under German settings it gives a decimal comma, so the comma is swapped for a
                // point: 43831,5 becomes 43831.5. Both bounds are exclusive, so rows exactly on
                // the from or to date stay.
                string LStr_SQL = "Delete from AKTIENKURSE " +
                                        "where DATUM > " + LDou_Datum_von.ToString().Replace(",", ".") + " " +
                                        "AND DATUM < " + LDou_Datum_bis.ToString().Replace(",", ".") + " ";
                // Single quotes are doubled so that a WKN containing ' still ends the literal
                // correctly. A null WKN is treated as "".
                LBoo_rückmeldung = FIMANDatenbank.Datenbank_Befehl(LStr_SQL + "AND WKN = '" + (LStr_WKN ?? "").Replace("'", "''") + "'", LSQLServer, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_deleteWKN", ex);
                throw;
            }
            return LBoo_rückmeldung;
        }

        public static bool DeleteISIN(double LDou_Datum_von, double LDou_Datum_bis, string LStr_ISIN, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool LBoo_rückmeldung = false;
            try
            {
                string LStr_SQL = "Delete from AKTIENKURSE " +
                                        "where DATUM > " + LDou_Datum_von.ToString().Replace(",", ".") + " " +
                                        "AND DATUM < " + LDou_Datum_bis.ToString().Replace(",", ".") + " ";
                // The same culture handling and exclusive bounds as in DeleteWKN apply, with the
                // filter on ISIN.
                LBoo_rückmeldung = FIMANDatenbank.Datenbank_Befehl(LStr_SQL + "AND ISIN = '" + (LStr_ISIN ?? "").Replace("'", "''") + "'", LSQLServer, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_deleteISIN", ex);
                throw;
            }
            return LBoo_rückmeldung;
        }

        public static bool DeleteKuerzel(double LDou_Datum_von, double LDou_Datum_bis, string LStr_Kuerzel, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool LBoo_rückmeldung = false;
            try
            {
                string LStr_SQL = "Delete from AKTIENKURSE " +
                                        "where DATUM > " + LDou_Datum_von.ToString().Replace(",", ".") + " " +
                                        "AND DATUM < " + LDou_Datum_bis.ToString().Replace(",", ".") + " ";
                // The same culture handling and exclusive bounds as in DeleteWKN apply, with the
                // filter on the KUERZEL column.
                LBoo_rückmeldung = FIMANDatenbank.Datenbank_Befehl(LStr_SQL + "AND KUERZEL = '" + (LStr_Kuerzel ?? "").Replace("'", "''") + "'", LSQLServer, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_deleteKuerzel", ex);
                throw;
            }
            return LBoo_rückmeldung;
        }

        private bool Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            var LBoo_rückmeldung = false;
            // The using disposes the connection that was passed in. Callers must hand over a fresh
            // connection for each call and not use it again afterwards.
            using (con)
            {
                var copen = false;
                try
                {
                    DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                    cmd.CommandText = LStr_SQL;
                    cmd.Connection = con;
                    // The backing field is used, which already holds the value normalized by
                    // Pruefen.
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@AKTIENFIRMA", DbType.String, LSQLServer, mAKTIENFIRMA));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, WKN));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, ISIN));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@KUERZEL", DbType.String, LSQLServer, TICKER));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@PROVIDER", DbType.String, LSQLServer, PROVIDER));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@INFO", DbType.String, LSQLServer, Info));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURS", DbType.Double, LSQLServer, KursClose));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@EUROFAKTOR", DbType.Double, LSQLServer, Eurofaktor));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM", DbType.Double, LSQLServer, DATUM));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURSDATUM", DbType.DateTime, LSQLServer, KursDatum));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@ERSATZ1", DbType.String, LSQLServer, ERSATZ1));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@ERSATZ2", DbType.String, LSQLServer, ERSATZ2));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@UMSATZ", DbType.Double, LSQLServer, Umsatz));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@SPLITTINGFAKTOR", DbType.Double, LSQLServer, SPLITTINGFAKTOR));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@WAEHRUNG", DbType.String, LSQLServer, Waehrung));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@UID", DbType.String, LSQLServer, UID));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURSOPEN", DbType.Double, LSQLServer, KursOpen));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURSHIGH", DbType.Double, LSQLServer, KursHigh));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURSLOW", DbType.Double, LSQLServer, KursLow));
                    // NR is a long but is bound as Int32.
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    copen = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    LBoo_rückmeldung = true;
                }
                catch (Exception ex)
                {
                    LBoo_rückmeldung = false;
                    FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_change", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(copen, con);
                }
            }
            return LBoo_rückmeldung;
        }

        public bool ChangeSplittingfaktor(double LDou_SplittingFaktor, double LDou_Datum_von, double LDou_Datum_bis, string LStr_Aktiename_Kurse, string LStr_AktienName_NR, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Both date bounds are inclusive. The stock is matched either by its name or by its
            // number stored as text in AKTIENFIRMA.
            string LStr_SQL = "UPDATE AKTIENKURSE SET " +
                              "SPLITTINGFAKTOR = @SPLITTINGFAKTOR " +
                              "where (DATUM >= @DATUMvon AND DATUM <= @DATUMbis) " +
                              "AND (AKTIENFIRMA= @AKTIENFIRMA or AKTIENFIRMA= @AKTIENFIRMANr)";
            bool LBoo_rückmeldung = false;
            try
            {
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                LBoo_rückmeldung = ChangeSplittingfaktor(LDou_SplittingFaktor, LDou_Datum_von, LDou_Datum_bis, LStr_Aktiename_Kurse, LStr_AktienName_NR, LStr_SQL, con, LSQLServer, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_changeSplittingfaktor", ex);
                throw;
            }
            return LBoo_rückmeldung;
        }

        private bool ChangeSplittingfaktor(double LDou_SplittingFaktor, double LDou_Datum_von, double LDou_Datum_bis, string LStr_Aktiename_Kurse, string LStr_AktienName_NR, string LStr_SQL, DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool LBoo_rückmeldung = false;
            // This disposes the passed connection, like the other private writers.
            using (con)
            {
                bool copen = false;
                try
                {

                    DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                    cmd.CommandText = LStr_SQL;
                    cmd.Connection = con;
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@SPLITTINGFAKTOR", LDou_SplittingFaktor));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUMvon", LDou_Datum_von));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUMbis", LDou_Datum_bis));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@AKTIENFIRMA", LStr_Aktiename_Kurse));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@AKTIENFIRMANr", LStr_AktienName_NR));
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    copen = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    LBoo_rückmeldung = true;
                }
                catch (Exception ex)
                {
                    LBoo_rückmeldung = false;
                    FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_changeSplittingfaktor", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(copen, con);
                }
            }
            return LBoo_rückmeldung;
        }
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            //Parameter Reihenfolge beachten!!!!
            string LStr_SQL = " Update AKTIENKURSE set ";
            LStr_SQL += "AKTIENFIRMA        =@AKTIENFIRMA ,";
            LStr_SQL += "WKN                =@WKN ,";
            LStr_SQL += "ISIN               =@ISIN ,";
            LStr_SQL += "KUERZEL            =@KUERZEL ,";
            LStr_SQL += "PROVIDER           =@PROVIDER ,";
            LStr_SQL += "INFO               =@INFO ,";
            LStr_SQL += "KURS               =@KURS ,";
            LStr_SQL += "EUROFAKTOR         =@EUROFAKTOR ,";
            LStr_SQL += "DATUM              =@DATUM ,";
            LStr_SQL += "KURSDATUM          =@KURSDATUM ,";
            LStr_SQL += "ERSATZ1            =@ERSATZ1,";
            LStr_SQL += "ERSATZ2            =@ERSATZ2 ,";
            LStr_SQL += "UMSATZ             =@UMSATZ,";
            LStr_SQL += "SPLITTINGFAKTOR    =@SPLITTINGFAKTOR ,";
            LStr_SQL += "WAEHRUNG           =@WAEHRUNG,";
            LStr_SQL += "UID                =@UID,";
            LStr_SQL += "KURSOPEN           =@KURSOPEN ,";
            LStr_SQL += "KURSHIGH           =@KURSHIGH ,";
            LStr_SQL += "KURSLOW            =@KURSLOW ";
            LStr_SQL += "WHERE NR           =@NR ";

            bool LBoo_rückmeldung = false;
            try
            {
                Pruefen(LSQLServer);
                // Rows without a positive NR are never updated. The method then returns false.
                if (NR > 0)
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    LBoo_rückmeldung = Change(LStr_SQL, con, LMandant, LSQLServer);
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_change", ex);
                throw;
            }
            return LBoo_rückmeldung;
        }

        private bool ChangeName(string LStr_SQL, string LStr_Aktienfirma, string LStr_AlterName, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool LBoo_rückmeldung = false;
            using (con)
            {
                bool copen = false;
                try
                {
                    DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                    cmd.CommandText = LStr_SQL;
                    cmd.Connection = con;
                    // Both old and new names are cut to 40 characters, the same limit applied when
                    // rows are stored, so the old name still matches stored rows that were cut.
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Aktienfirma", DbType.String, LSQLServer, Help.LaengePruefung(LStr_Aktienfirma, 40)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Altername", DbType.String, LSQLServer, Help.LaengePruefung(LStr_AlterName, 40)));
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    copen = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    LBoo_rückmeldung = true;
                }
                catch (Exception ex)
                {
                    LBoo_rückmeldung = false;
                    FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_changeName", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(copen, con);
                }
            }
            return LBoo_rückmeldung;
        }

        public bool ChangeName(string LStr_Aktienfirma, string LStr_AlterName, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // This renames every price row of the old name across all dates.
            string LStr_SQL = "UPDATE AKTIENKURSE SET AKTIENFIRMA=@Aktienfirma " +
                              " where AKTIENFIRMA=@Altername";
            bool LBoo_rückmeldung = false;
            try
            {
                if (mAKTIENFIRMA != null)
                {
                    Pruefen(LSQLServer);
                }
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                LBoo_rückmeldung = ChangeName(LStr_SQL, LStr_Aktienfirma, LStr_AlterName, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_changeName", ex);
                throw;
            }
            return LBoo_rückmeldung;
        }

        //Parameter KOMMT BEI DER NEUZUGANG DER AKTIE ZUERST !!!
        private bool Add(DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            var LBoo_rückmeldung = false;
            string LStr_SQL = SqlAdd();
            using (con)
            {
                bool copen = false;
                try
                {
                    DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                    cmd.CommandText = LStr_SQL;
                    cmd.Connection = con;
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@AKTIENFIRMA", DbType.String, LSQLServer, mAKTIENFIRMA));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, WKN));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, ISIN));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@KUERZEL", DbType.String, LSQLServer, TICKER));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@PROVIDER", DbType.String, LSQLServer, PROVIDER));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@INFO", DbType.String, LSQLServer, Info));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURS", DbType.Double, LSQLServer, KursClose));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@EUROFAKTOR", DbType.Double, LSQLServer, Eurofaktor));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM", DbType.Double, LSQLServer, DATUM));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURSDATUM", DbType.DateTime, LSQLServer, KursDatum));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@ERSATZ1", DbType.String, LSQLServer, ERSATZ1));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@ERSATZ2", DbType.String, LSQLServer, ERSATZ2));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@UMSATZ", DbType.Double, LSQLServer, Umsatz));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@SPLITTINGFAKTOR", DbType.Double, LSQLServer, SPLITTINGFAKTOR));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURSOPEN", DbType.Double, LSQLServer, KursOpen));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURSHIGH", DbType.Double, LSQLServer, KursHigh));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURSLOW", DbType.Double, LSQLServer, KursLow));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@UID", DbType.String, LSQLServer, UID));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@WAEHRUNG", DbType.String, LSQLServer, Waehrung));
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    copen = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    LBoo_rückmeldung = true;
                }
                catch (Exception ex)
                {
                    LBoo_rückmeldung = false;
                    FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(copen, con);
                }
            }
            return LBoo_rückmeldung;
        }

        /// <summary>
        /// The column list and the VALUES list must line up one for one, and also with the
        /// parameter order in the private Add.
        /// </summary>
        private static string SqlAdd()
        {
            string LStr_SQL = "";

            LStr_SQL = LStr_SQL + " INSERT INTO AKTIENKURSE (";
            LStr_SQL = LStr_SQL + "AKTIENFIRMA ,";
            LStr_SQL = LStr_SQL + "WKN ,";
            LStr_SQL = LStr_SQL + "ISIN ,";
            LStr_SQL = LStr_SQL + "KUERZEL ,";
            LStr_SQL = LStr_SQL + "PROVIDER ,";
            LStr_SQL = LStr_SQL + "INFO ,";
            LStr_SQL = LStr_SQL + "KURS ,";
            LStr_SQL = LStr_SQL + "EUROFAKTOR ,";
            LStr_SQL = LStr_SQL + "DATUM ,";
            LStr_SQL = LStr_SQL + "KURSDATUM ,";
            LStr_SQL = LStr_SQL + "ERSATZ1 ,";
            LStr_SQL = LStr_SQL + "ERSATZ2 ,";
            LStr_SQL = LStr_SQL + "UMSATZ ,";
            LStr_SQL = LStr_SQL + "SPLITTINGFAKTOR ,";
            LStr_SQL = LStr_SQL + "KURSOPEN ,";
            LStr_SQL = LStr_SQL + "KURSHIGH ,";
            LStr_SQL = LStr_SQL + "KURSLOW ,";
            LStr_SQL = LStr_SQL + "UID ,";
            LStr_SQL = LStr_SQL + "WAEHRUNG)";
            LStr_SQL = LStr_SQL + "Values (@AKTIENFIRMA";
            LStr_SQL = LStr_SQL + ",@WKN";
            LStr_SQL = LStr_SQL + ",@ISIN";
            LStr_SQL = LStr_SQL + ",@KUERZEL";
            LStr_SQL = LStr_SQL + ",@PROVIDER";
            LStr_SQL = LStr_SQL + ",@INFO";
            LStr_SQL = LStr_SQL + ",@KURS";
            LStr_SQL = LStr_SQL + ",@EUROFAKTOR";
            LStr_SQL = LStr_SQL + ",@DATUM";
            LStr_SQL = LStr_SQL + ",@KURSDATUM";
            LStr_SQL = LStr_SQL + ",@ERSATZ1";
            LStr_SQL = LStr_SQL + ",@ERSATZ2";
            LStr_SQL = LStr_SQL + ",@UMSATZ";
            LStr_SQL = LStr_SQL + ",@SPLITTINGFAKTOR";
            LStr_SQL = LStr_SQL + ",@KURSOPEN";
            LStr_SQL = LStr_SQL + ",@KURSHIGH";
            LStr_SQL = LStr_SQL + ",@KURSLOW";
            LStr_SQL = LStr_SQL + ",@UID";
            LStr_SQL = LStr_SQL + ",@WAEHRUNG)";
            return LStr_SQL;
        }

        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            var LBoo_rückmeldung = false;
            try
            {
                // A new GUID is assigned before Pruefen. It has 36 characters and fits the
                // 50-character limit applied there.
                UID = Guid.NewGuid().ToString();
                // Pruefen throws when the company name is null, because it calls Trim() on it.
                Pruefen(LSQLServer);
                // This concatenation must mirror the COALESCE/IsNULL concatenation in the SQL of
                // Pruefen, with null counted as "" and the fields in the order name, ISIN, WKN,
                // ticker. Example: name "Firma", no ISIN, WKN "123", ticker "X" gives "Firma123X".
                // Different field splits that produce the same string count as the same row.
                string LStr_SuchText = mAKTIENFIRMA + ISIN + WKN + TICKER;
                // A row is only inserted when no row with the same combined keys and the same
                // KURSDATUM exists. When it does exist, the method returns false without an error.
                if (!Pruefen(LStr_SuchText, KursDatum, LSQLServer, LMandant))
                {
                    // For keineDatenbank_0 no case matches, nothing is inserted, and the result is
                    // false.
                    switch (LSQLServer.SQLDatenbankFormat)
                    {
                        case DatenbankFormat.SQLCompact_5:
                            SqlCeConnection con = FIMANDatenbank.GetConnectionSqlCe(LSQLServer);
                            LBoo_rückmeldung = Add(con, LMandant, LSQLServer);
                            break;
                        case DatenbankFormat.SQL2005Express_1:
                        case DatenbankFormat.SQL2005Server_2:
                            SqlConnection conSQl = FIMANDatenbank.GetConnectionSql(LSQLServer);
                            LBoo_rückmeldung = Add(conSQl, LMandant, LSQLServer);
                            break;
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_add", ex);
                throw;
            }
            return LBoo_rückmeldung;
        }


        public bool AddTicker(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            var LBoo_rückmeldung = false;
            try
            {
                UID = Guid.NewGuid().ToString();
                Pruefen(LSQLServer);
                // Only the ticker is used as the search text. It equals the combined key only for
                // rows whose name, ISIN and WKN are all empty or null, so a row with the same
                // ticker and other filled keys does not block the insert.
                string LStr_SuchText = TICKER;
                if (!Pruefen(LStr_SuchText, KursDatum, LSQLServer, LMandant))
                {
                    switch (LSQLServer.SQLDatenbankFormat)
                    {
                        case DatenbankFormat.SQLCompact_5:
                            SqlCeConnection con = FIMANDatenbank.GetConnectionSqlCe(LSQLServer);
                            LBoo_rückmeldung = Add(con, LMandant, LSQLServer);
                            break;
                        case DatenbankFormat.SQL2005Express_1:
                        case DatenbankFormat.SQL2005Server_2:
                            SqlConnection conSQl = FIMANDatenbank.GetConnectionSql(LSQLServer);
                            LBoo_rückmeldung = Add(conSQl, LMandant, LSQLServer);
                            break;
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_add", ex);
                throw;
            }
            return LBoo_rückmeldung;
        }


        /// <summary>
        /// This returns true as soon as the query yields a row with the same combined key and
        /// KURSDATUM. It is the duplicate test used before inserting.
        /// </summary>
        private bool Pruefen(string LStr_SuchText, DateTime LDat_SuchDatum, SqlCeConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool Pruefkurs = false;
            bool copen = false;
            try
            {
                // SQL Server Compact uses COALESCE here where the SQL Server variant uses IsNULL.
                // Both turn null into "" so that the concatenation does not become null.
                string LStr_SQL = "SELECT " +
                                  "COALESCE(Aktienfirma,'') + " +
                                  "COALESCE(ISIN, '') + " +
                                  "COALESCE(WKN, '') + " +
                                  "COALESCE(Kuerzel, '') " +
                                      "from [AKTIENKURSE] " +
                                      "where COALESCE(aktienfirma,'')+" +
                                      "COALESCE(isin, '')+" +
                                      "COALESCE(wkn, '')+" +
                                      "COALESCE(kuerzel, '') = @SuchText and " +
                                      "KURSDATUM = @SuchDatum";
                var cmd = new SqlCeCommand();
                cmd.Connection = con;
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStr_SQL;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SuchText", LStr_SuchText));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SuchDatum", LDat_SuchDatum));
                copen = FIMANDatenbank.conOpen(con);
                SqlCeDataReader myDataReader;
                try
                {
                    myDataReader = cmd.ExecuteReader();
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_pruefen", ex);
                    throw;
                }
                while (myDataReader.Read())
                {
                    Pruefkurs = true;
                }
            }
            catch (Exception ex)
            {
                Pruefkurs = false;
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_pruefen", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(copen, con);
            }
            return Pruefkurs;
        }

        private bool Pruefen(string LStr_SuchText, DateTime LDat_SuchDatum, SqlConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool Pruefkurs = false;
            bool copen = false;
            try
            {
                string LStr_SQL = "SELECT " +
                                  "IsNULL(Aktienfirma,'') + " +
                                  "IsNULL(ISIN, '') + " +
                                  "IsNULL(WKN, '') + " +
                                  "IsNULL(Kuerzel, '') " +
                                      "from [AKTIENKURSE] " +
                                      "where IsNULL(aktienfirma,'')+" +
                                      "IsNULL(isin, '')+" +
                                      "IsNULL(wkn, '')+" +
                                      "IsNULL(kuerzel, '') = @SuchText and " +
                                      "KURSDATUM = @SuchDatum";
                var cmd = new SqlCommand()
                {
                    Connection = con
                };

                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStr_SQL;
                // The search text is sent as VarChar, so the comparison happens on non-Unicode
                // text.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SuchText", SqlDbType.VarChar, LStr_SuchText));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SuchDatum", SqlDbType.DateTime, LDat_SuchDatum));
                copen = FIMANDatenbank.conOpen(con);
                SqlDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    Pruefkurs = true;
                }
            }
            catch (Exception ex)
            {
                Pruefkurs = false;
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_pruefen", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(copen, con);
            }
            return Pruefkurs;
        }
        public bool Pruefen(string LStr_SuchText, DateTime LDat_SuchDatum, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Pruefkurs = false;
            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLCompact_5:
                        SqlCeConnection con = FIMANDatenbank.GetConnectionSqlCe(LSQLServer);
                        Pruefkurs = Pruefen(LStr_SuchText, LDat_SuchDatum, con, LMandant, LSQLServer);
                        break;
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        SqlConnection conSQl = FIMANDatenbank.GetConnectionSql(LSQLServer);
                        Pruefkurs = Pruefen(LStr_SuchText, LDat_SuchDatum, conSQl, LMandant, LSQLServer);
                        break;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_pruefen", ex);
                throw;
            }
            return Pruefkurs;
        }

        private bool ReadWKN(string LStr_Aktienfirma, string LStr_WKN, double LDou_Suchdatum, string LStr_Waehrung, SQLDatenbank LSQLServer, double AktieSPLITTINGFAKTOR, double AktieAKTIENART, FIMANMandant LMandant)
        {
            string LStr_SQL = "";
            // TOP 1 with DATUM DESC gives the latest price on or before the search date (DATUM <=
            // @kursdatum), restricted to one non-empty currency.
            LStr_SQL = "Select TOP 1 * " +
                        "from [AKTIENKURSE] WHERE " +
                        "(WKN=@wkn ) " +
                        "AND (DATUM <= @kursdatum) " +
                        "AND (WAEHRUNG = @waehrung AND WAEHRUNG != '' ) " +
                        "order by DATUM DESC";
            return Read(LStr_SQL, "WKN", LStr_WKN, LDou_Suchdatum, LStr_Waehrung, LSQLServer, AktieSPLITTINGFAKTOR, AktieAKTIENART, LMandant);
        }

        private bool ReadISIN(string LStr_Aktienfirma, string LStr_ISIN, double LDou_Suchdatum, string LStr_Waehrung, SQLDatenbank LSQLServer, double AktieSPLITTINGFAKTOR, double AktieAKTIENART, FIMANMandant LMandant)
        {
            string LStr_SQL = "";
            LStr_SQL = "Select TOP 1 * " +
                        "from [AKTIENKURSE] WHERE " +
                        "(ISIN=@isin ) " +
                        "AND (DATUM <= @kursdatum) " +
                        "AND (WAEHRUNG = @waehrung AND WAEHRUNG != '' ) " +
                        "order by DATUM DESC";
            return Read(LStr_SQL, "ISIN", LStr_ISIN, LDou_Suchdatum, LStr_Waehrung, LSQLServer, AktieSPLITTINGFAKTOR, AktieAKTIENART, LMandant);
        }

        private bool ReadTICKER(string LStr_Aktienfirma, string LStr_Ticker, double LDou_Suchdatum, string LStr_Waehrung, SQLDatenbank LSQLServer, double AktieSPLITTINGFAKTOR, double AktieAKTIENART, FIMANMandant LMandant)
        {
            string LStr_SQL = "";
            LStr_SQL = "Select TOP 1 * " +
                        "from [AKTIENKURSE] WHERE " +
                        "(KUERZEL=@kuerzel) " +
                        "AND (DATUM <= @kursdatum) " +
                        "AND (WAEHRUNG = @waehrung AND WAEHRUNG != '' ) " +
                        "order by DATUM DESC";
            return Read(LStr_SQL, "KUERZEL", LStr_Ticker, LDou_Suchdatum, LStr_Waehrung, LSQLServer, AktieSPLITTINGFAKTOR, AktieAKTIENART, LMandant);
        }

        private bool Read(string SQL, string Feld, string LStr_Suchwert, double LDou_Kursdatum, string LStr_Waehrung, SQLDatenbank LSQLServer, double AktieSPLITTINGFAKTOR, double AktieAKTIENART, FIMANMandant LMandant)
        {
            bool LBoo_rückmeldung = false;
            try
            {
                var copen = false;
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                try
                {
                    DbCommand cmd = FIMANDatenbank.Command(LSQLServer);

                    //Kommando von oben
                    cmd.Connection = con;
                    cmd.CommandText = SQL;
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(Feld, DbType.String, LSQLServer, LStr_Suchwert));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@kursdatum", DbType.Double, LSQLServer, LDou_Kursdatum));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@waehrung", DbType.String, LSQLServer, LStr_Waehrung));
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    copen = FIMANDatenbank.conOpen(con);
                    LBoo_rückmeldung = Auslesen(LBoo_rückmeldung, cmd, AktieSPLITTINGFAKTOR, AktieAKTIENART);
                }
                catch (Exception ex)
                {
                    LBoo_rückmeldung = false;
                    FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_read", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(copen, con);
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs:Read", ex);
                throw;
            }
            return LBoo_rückmeldung;
        }

        public bool Read(string LStr_Aktienfirma, string LStr_WKN, string LStr_ISIN, string LStr_Kuerzel, double LDou_Suchdatum, DateTime LDat_Suchdatum, string LStr_Waehrung, SQLDatenbank LSQLServer, double AktieSPLITTINGFAKTOR, double AktieAKTIENART, FIMANMandant LMandant)
        {
            bool LBoo_rückmeldung = false;
            try
            {
                // The later SQL demands a non-empty WAEHRUNG equal to this value. An empty
                // currency therefore can never match, and all three lookups return false.
                if (LStr_Waehrung == null)
                {
                    LStr_Waehrung = "";
                }

                // The lookup order is ISIN, then WKN, then ticker. The first key that finds a row
                // wins, and the others are not queried.
                if (ReadISIN(LStr_Aktienfirma, LStr_ISIN, LDou_Suchdatum, LStr_Waehrung, LSQLServer, AktieSPLITTINGFAKTOR, AktieAKTIENART, LMandant))
                {
                    LBoo_rückmeldung = true;
                }
                else
                {
                    if (ReadWKN(LStr_Aktienfirma, LStr_WKN, LDou_Suchdatum, LStr_Waehrung, LSQLServer, AktieSPLITTINGFAKTOR, AktieAKTIENART, LMandant))
                    {
                        LBoo_rückmeldung = true;
                    }
                    else
                    {
                        if (ReadTICKER(LStr_Aktienfirma, LStr_Kuerzel, LDou_Suchdatum, LStr_Waehrung, LSQLServer, AktieSPLITTINGFAKTOR, AktieAKTIENART, LMandant))
                        {
                            LBoo_rückmeldung = true;
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_read", ex);
                throw;
            }
            return LBoo_rückmeldung;
        }
        public bool ReadSuchtext(string LStr_Suchtext, SQLDatenbank LSQLServer, double AktieSPLITTINGFAKTOR, double AktieAKTIENART, FIMANMandant LMandant)
        {
            bool LBoo_rückmeldung = false;
            try
            {
                // The one search text is compared against all four key columns. Ties on the newest
                // DATUM are broken by the highest UMSATZ.
                string LStr_SQL = "Select TOP 1 * " +
                                  "from [AKTIENKURSE] WHERE " +
                                      "AKTIENFIRMA=@aktienfirma OR " +
                                      "WKN=@wkn OR " +
                                      "ISIN=@isin OR " +
                                      "KUERZEL=@kuerzel " +
                                  "order by DATUM DESC,UMSATZ DESC";
                DateTime LDat_Datum_bis = DateTime.Now;
                // This opens a connection matching the configured database format.
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

                List<DbParameter> ParameterListe = new List<DbParameter>();
                ParameterListe.Add(FIMANDatenbank.Parameter("@aktienfirma", DbType.String, LSQLServer, LStr_Suchtext));
                ParameterListe.Add(FIMANDatenbank.Parameter("@isin", DbType.String, LSQLServer, LStr_Suchtext));
                ParameterListe.Add(FIMANDatenbank.Parameter("@wkn", DbType.String, LSQLServer, LStr_Suchtext));
                ParameterListe.Add(FIMANDatenbank.Parameter("@kuerzel", DbType.String, LSQLServer, LStr_Suchtext));
                LBoo_rückmeldung = Read(AktieSPLITTINGFAKTOR, AktieAKTIENART, LDat_Datum_bis, LStr_SQL, ParameterListe, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_readSuchtext", ex);
                throw;
            }
            return LBoo_rückmeldung;
        }

        public bool ReadWknIsinKuerzel(string LStr_ISIN, string LStr_WKN, string LStr_Kuerzel, int LInt_Tage, SQLDatenbank LSQLServer, double AktieSPLITTINGFAKTOR, double AktieAKTIENART, FIMANMandant LMandant)
        {
            bool LBoo_rückmeldung = false;
            try
            {
                // The row count is concatenated into TOP. Being an int, it can only contribute
                // digits or a minus sign.
                string LStr_SQL = "Select TOP " + LInt_Tage.ToString() + " * " +
                                  "from [AKTIENKURSE] WHERE " +
                                      "(WKN=@wkn                and @wkn !='')OR " +
                                      "(ISIN=@isin                 and @isin !='')OR " +
                                      "(KUERZEL=@kuerzel           and @kuerzel !='')" +
                                  "order by DATUM DESC,UMSATZ DESC";

                DateTime LDat_Datum_bis = DateTime.Now;
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

                List<DbParameter> ParameterListe = new List<DbParameter>();
                ParameterListe.Add(FIMANDatenbank.Parameter("@wkn", DbType.String, LSQLServer, LStr_WKN));
                ParameterListe.Add(FIMANDatenbank.Parameter("@isin", DbType.String, LSQLServer, LStr_ISIN));
                ParameterListe.Add(FIMANDatenbank.Parameter("@kuerzel", DbType.String, LSQLServer, LStr_Kuerzel));
                LBoo_rückmeldung = Read(AktieSPLITTINGFAKTOR, AktieAKTIENART, LDat_Datum_bis, LStr_SQL, ParameterListe, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_readWknIsinKuerzel", ex);
                throw;
            }
            return LBoo_rückmeldung;
        }
        public bool Read(FIMANAktienName AktienName, DateTime datDatumsuche, int LInt_Tage, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // The search uses the stock's own currency, split factor and type, and returns the
            // newest price before the given date.
            return ReadIsinWknKuerzelDatum(AktienName.ISIN, AktienName.WKN, AktienName.TICKER, AktienName.WAEHRUNG, datDatumsuche, LInt_Tage, LSQLServer, AktienName.SPLITTINGFAKTOR, AktienName.AKTIENART, LMandant);
        }

        public bool ReadAktienfirmaIsinWknKuerzel(string LStr_Aktienfirma, long LIon_Nr, string LStr_ISIN, string LStr_WKN, string LStr_Kuerzel, SQLDatenbank LSQLServer, double AktieSPLITTINGFAKTOR, double AktieAKTIENART, FIMANMandant LMandant)
        {
            bool LBoo_Rückmeldung = false;

            try
            {
                string LStr_SQL = "Select * from " +
                                  "AKTIENKURSE Where " +
                                      "AKTIENFIRMA  = @Aktienfirma OR " +
                                      "AKTIENFIRMA     = @Aktienfirma_Nr OR " +
                                      "ISIN            = @ISIN OR " +
                                      "WKN             = @WKN OR " +
                                      "KUERZEL         = @Kuerzel " +
                                      "order by AKTIENFIRMA";
                DateTime LDat_Datum_bis = DateTime.Now;
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

                List<DbParameter> ParameterListe = new List<DbParameter>();
                ParameterListe.Add(FIMANDatenbank.Parameter("@Aktienfirma", DbType.String, LSQLServer, LStr_Aktienfirma));
                ParameterListe.Add(FIMANDatenbank.Parameter("@Aktienfirma_Nr", DbType.String, LSQLServer, LIon_Nr.ToString()));
                ParameterListe.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, LStr_ISIN));
                ParameterListe.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, LStr_WKN));
                ParameterListe.Add(FIMANDatenbank.Parameter("@Kuerzel", DbType.String, LSQLServer, LStr_Kuerzel));
                LBoo_Rückmeldung = Read(AktieSPLITTINGFAKTOR, AktieAKTIENART, LDat_Datum_bis, LStr_SQL, ParameterListe, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_readAktienfirmaIsinWknKuerzel", ex);
                throw;
            }
            return LBoo_Rückmeldung;
        }

        public bool ReadAktienfirmaNr(string LStr_Aktienfirma, int LInt_Nr, SQLDatenbank LSQLServer, double AktieSPLITTINGFAKTOR, double AktieAKTIENART, FIMANMandant LMandant)
        {
            bool LBoo_Rückmeldung = false;

            try
            {
                string LStr_SQL = "Select * from AKTIENKURSE Where " +
                                    "AKTIENFIRMA  = @Aktienfirma OR " +
                                    "AKTIENFIRMA     = @Aktienfirma_Nr " +
                                    "order by AKTIENFIRMA";
                DateTime LDat_Datum_bis = DateTime.Now;
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

                List<DbParameter> ParameterListe = new List<DbParameter>();
                ParameterListe.Add(FIMANDatenbank.Parameter("@Aktienfirma", DbType.String, LSQLServer, LStr_Aktienfirma));
                ParameterListe.Add(FIMANDatenbank.Parameter("@Aktienfirma_Nr", DbType.String, LSQLServer, LInt_Nr.ToString()));
                LBoo_Rückmeldung = Read(AktieSPLITTINGFAKTOR, AktieAKTIENART, LDat_Datum_bis, LStr_SQL, ParameterListe, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_readAktienfirmaNr", ex);
                throw;
            }
            return LBoo_Rückmeldung;
        }

        public bool ReadAktienfirma(string LStr_Aktienfirma, SQLDatenbank LSQLServer, double AktieSPLITTINGFAKTOR, double AktieAKTIENART, FIMANMandant LMandant)
        {
            bool LBoo_Rückmeldung = false;

            try
            {
                string LStr_SQL = "Select * from AKTIENKURSE Where " +
                                    "AKTIENFIRMA  = @Aktienfirma " +
                                    "order by AKTIENFIRMA";
                DateTime LDat_Datum_bis = DateTime.Now;
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

                List<DbParameter> ParameterListe = new List<DbParameter>();
                ParameterListe.Add(FIMANDatenbank.Parameter("@Aktienfirma", DbType.String, LSQLServer, LStr_Aktienfirma));
                LBoo_Rückmeldung = Read(AktieSPLITTINGFAKTOR, AktieAKTIENART, LDat_Datum_bis, LStr_SQL, ParameterListe, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_readAktienfirma", ex);
                throw;
            }
            return LBoo_Rückmeldung;
        }
        public bool ReadNr(int LInt_Nr, SQLDatenbank LSQLServer, double AktieSPLITTINGFAKTOR, double AktieAKTIENART, FIMANMandant LMandant)
        {
            bool LBoo_Rückmeldung = false;
            try
            {
                string LStr_SQL = "Select * from AKTIENKURSE where nr= @Nr ";
                DateTime LDat_Datum_bis = DateTime.Now;
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

                List<DbParameter> ParameterListe = new List<DbParameter>();
                ParameterListe.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, LInt_Nr));
                LBoo_Rückmeldung = Read(AktieSPLITTINGFAKTOR, AktieAKTIENART, LDat_Datum_bis, LStr_SQL, ParameterListe, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_readNr", ex);
                throw;
            }
            return LBoo_Rückmeldung;
        }

        public bool ReadIsinWknKuerzelDatum(string LStr_ISIN, string LStr_WKN, string LStr_Kuerzel, string LStr_Waehrung, DateTime datDatumsuche, int LInt_Tage, SQLDatenbank LSQLServer, double AktieSPLITTINGFAKTOR, double AktieAKTIENART, FIMANMandant LMandant)
        {
            bool LBoo_Rückmeldung = false;
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.keineDatenbank_0:
                    break;
                case DatenbankFormat.SQLCompact_5:
                    try
                    {
                        // LInt_Tage is an int and goes straight into TOP. A value of 0 returns no
                        // rows, and a negative value makes the SQL invalid.
                        string LStr_SQL = "Select TOP " + LInt_Tage.ToString() + " * " +
                                          "from [AKTIENKURSE] WHERE " +
                                          "((WKN    = @wkn        and WKN      !='' )  ";
                        // The ISIN and ticker clauses are only added when the value is not "". A
                        // null value passes this test and then fails at Trim() further down, so
                        // callers must pass "" rather than null. WKN is always part of the query
                        // and must not be null.
                        if (LStr_ISIN != "")
                        {
                            string LStr = "OR (ISIN       = @isin       and ISIN     !='' )  ";
                            LStr_SQL += LStr;
                        }

                        if (LStr_Kuerzel != "")
                        {
                            string LStr = "OR (KUERZEL    = @kuerzel    and KUERZEL  !='' ) ";
                            LStr_SQL += LStr;
                        }

                        // KURSDATUM < @Datum excludes the search day itself, so only earlier
                        // prices are found.
                        LStr_SQL += ")  " +
                                    "AND KURSDATUM  < @Datum                            " +
                                    "AND WAEHRUNG   = @Waehrung                         " +
                                    "order by DATUM DESC,UMSATZ DESC";
                        SqlCeConnection con = FIMANDatenbank.GetConnectionSqlCe(LSQLServer);
                        List<SqlCeParameter> ParameterListe = new List<SqlCeParameter>();
                        ParameterListe.Add(FIMANDatenbank.Parameter("@wkn", LStr_WKN.Trim()));
                        // This must use the same condition as the clause above, so that the ISIN
                        // clause and its parameter are always present together.
                        if (LStr_ISIN != "")
                        {
                            ParameterListe.Add(FIMANDatenbank.Parameter("@isin", LStr_ISIN.Trim()));
                        }

                        if (LStr_Kuerzel != "")
                        {
                            ParameterListe.Add(FIMANDatenbank.Parameter("@kuerzel", LStr_Kuerzel.Trim()));
                        }

                        ParameterListe.Add(FIMANDatenbank.Parameter("@Datum", datDatumsuche));
                        ParameterListe.Add(FIMANDatenbank.Parameter("@Waehrung", LStr_Waehrung));
                        LBoo_Rückmeldung = Read(AktieSPLITTINGFAKTOR, AktieAKTIENART, datDatumsuche, LStr_SQL, ParameterListe, con, LMandant, LSQLServer);
                    }
                    catch (Exception ex)
                    {
                        FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_readIsinWknKuerzelDatum", ex);
                        throw;
                    }
                    break;
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                    try
                    {
                        string LStr_SQL = "Select TOP " + LInt_Tage.ToString() + " * " +
                                          "from [AKTIENKURSE] WHERE " +
                                          "((WKN    = @wkn        and WKN      !='' )  ";
                        if (LStr_ISIN != "")
                        {
                            string LStr = "OR (ISIN       = @isin       and ISIN     !='' )  ";
                            LStr_SQL += LStr;
                        }

                        if (LStr_Kuerzel != "")
                        {
                            string LStr = "OR (KUERZEL    = @kuerzel    and KUERZEL  !='' ) ";
                            LStr_SQL += LStr;
                        }

                        LStr_SQL += ")  " +
                                    "AND KURSDATUM  < @Datum                            " +
                                    "AND WAEHRUNG   = @Waehrung                         " +
                                    "order by DATUM DESC,UMSATZ DESC";
                        SqlConnection con = FIMANDatenbank.GetConnectionSql(LSQLServer);
                        List<SqlParameter> ParameterListe = new List<SqlParameter>();
                        ParameterListe.Add(FIMANDatenbank.Parameter("@wkn", SqlDbType.VarChar, LStr_WKN.Trim()));
                        if (LStr_ISIN != "")
                        {
                            ParameterListe.Add(FIMANDatenbank.Parameter("@isin", SqlDbType.VarChar, LStr_ISIN.Trim()));
                        }

                        if (LStr_Kuerzel != "")
                        {
                            ParameterListe.Add(FIMANDatenbank.Parameter("@kuerzel", SqlDbType.VarChar, LStr_Kuerzel.Trim()));
                        }

                        // The date parameter is declared as VarChar, so its comparison with
                        // KURSDATUM relies on SQL Server converting the value.
                        ParameterListe.Add(FIMANDatenbank.Parameter("@Datum", SqlDbType.VarChar, datDatumsuche));
                        ParameterListe.Add(FIMANDatenbank.Parameter("@Waehrung", SqlDbType.VarChar, LStr_Waehrung));
                        LBoo_Rückmeldung = Read(AktieSPLITTINGFAKTOR, AktieAKTIENART, datDatumsuche, LStr_SQL, ParameterListe, con, LMandant, LSQLServer);
                    }
                    catch (Exception ex)
                    {
                        FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_readIsinWknKuerzelDatum", ex);
                        throw;
                    }
                    break;
            }
            return LBoo_Rückmeldung;
        }

        private bool Read(double AktieSPLITTINGFAKTOR, double AktieAKTIENART, DateTime datDatumsuche, string LStr_SQL, List<DbParameter> ParameterListe, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            var LBoo_rückmeldung = false;
            var copen = false;
            try
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                //Kommando von oben
                cmd.Connection = con;
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStr_SQL;
                foreach (DbParameter parameter in ParameterListe)
                {
                    // Each parameter is copied into a command of the provider's own type, so
                    // callers can build the list before they know which provider applies.
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(parameter.ParameterName, parameter.DbType, LSQLServer, parameter.Value));
                }
                // A DateTime left at its default has year 1. Such a date skips the query
                // completely, the method returns false, and the connection is never opened.
                if (datDatumsuche.Year > 1)
                {
                    copen = FIMANDatenbank.conOpen(con);
                    LBoo_rückmeldung = Auslesen(LBoo_rückmeldung, cmd, AktieSPLITTINGFAKTOR, AktieAKTIENART);
                }
            }
            catch (Exception ex)
            {
                LBoo_rückmeldung = false;
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(copen, con);
            }
            return LBoo_rückmeldung;
        }

        private bool Read(double AktieSPLITTINGFAKTOR, double AktieAKTIENART, DateTime datDatumsuche, string LStr_SQL, List<SqlParameter> ParameterListe, SqlConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            var LBoo_rückmeldung = false;
            var copen = false;
            try
            {
                var cmd = new SqlCommand();
                //Kommando von oben
                cmd.Connection = con;
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStr_SQL;
                foreach (SqlParameter parameter in ParameterListe)
                {
                    // Parameters are rebuilt from name, SqlDbType and value only. Any size or
                    // direction set on the originals is not carried over.
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(parameter.ParameterName, parameter.SqlDbType, parameter.Value));
                }
                // The same default-date guard applies here: year 1 means no query and a result of
                // false.
                if (datDatumsuche.Year > 1)
                {
                    copen = FIMANDatenbank.conOpen(con);
                    LBoo_rückmeldung = Auslesen(LBoo_rückmeldung, cmd, AktieSPLITTINGFAKTOR, AktieAKTIENART);
                }
            }
            catch (Exception ex)
            {
                LBoo_rückmeldung = false;
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(copen, con);
            }
            return LBoo_rückmeldung;
        }

        private bool Read(double AktieSPLITTINGFAKTOR, double AktieAKTIENART, DateTime datDatumsuche, string LStr_SQL, List<SqlCeParameter> ParameterListe, SqlCeConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            var LBoo_rückmeldung = false;
            var copen = false;
            try
            {
                var cmd = new SqlCeCommand();
                //Kommando von oben
                cmd.Connection = con;
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStr_SQL;
                foreach (SqlCeParameter parameter in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(parameter.ParameterName, parameter.Value));
                }
                // The same default-date guard applies here: year 1 means no query and a result of
                // false.
                if (datDatumsuche.Year > 1)
                {
                    copen = FIMANDatenbank.conOpen(con);
                    LBoo_rückmeldung = Auslesen(LBoo_rückmeldung, cmd, AktieSPLITTINGFAKTOR, AktieAKTIENART);
                }
            }
            catch (Exception ex)
            {
                LBoo_rückmeldung = false;
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(copen, con);
            }
            return LBoo_rückmeldung;
        }

        private bool Auslesen(bool booRueckmeldung, DbCommand cmd, double AktieSPLITTINGFAKTOR, double AktieAKTIENART)
        {
            try
            {
                DbDataReader myDataReader = cmd.ExecuteReader();
                // Every row overwrites the whole instance, so with several rows the last one read
                // is what remains. For the queries that order by DATUM DESC, that is the oldest of
                // the returned rows. The method returns true as soon as at least one row was read.
                while (myDataReader.Read())
                {
                    // Leer resets the fields first, so a column missing from the row cannot leave
                    // a value behind from an earlier row.
                    Leer();
                    NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                    IntradayYahoo = "";
                    Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "WAEHRUNG");
                    // This writes the backing field directly, which skips the 40-character cut
                    // done by the AKTIENFIRMA setter.
                    mAKTIENFIRMA = FIMANDatenbank.StringMyDataReader(myDataReader, "AKTIENFIRMA");
                    WKN = FIMANDatenbank.StringMyDataReader(myDataReader, "WKN");
                    ISIN = FIMANDatenbank.StringMyDataReader(myDataReader, "ISIN");
                    TICKER = FIMANDatenbank.StringMyDataReader(myDataReader, "KUERZEL");
                    PROVIDER = FIMANDatenbank.StringMyDataReader(myDataReader, "PROVIDER");
                    Info = FIMANDatenbank.StringMyDataReader(myDataReader, "INFO");
                    KursClose = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURS");
                    KursOpen = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSOPEN");
                    KursHigh = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSHIGH");
                    KursLow = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSLOW");
                    Eurofaktor = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EUROFAKTOR");
                    Umsatz = FIMANDatenbank.DoubleMyDataReader(myDataReader, "UMSATZ");
                    SPLITTINGFAKTOR = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SPLITTINGFAKTOR");
                    // A factor under 1 (including 0 from an empty column) counts as 1, so split
                    // arithmetic never multiplies by zero.
                    if (SPLITTINGFAKTOR < 1)
                    {
                        SPLITTINGFAKTOR = 1;
                    }

                    // This only clamps the local copy of the argument. The caller's value is
                    // unchanged.
                    if (AktieSPLITTINGFAKTOR < 1)
                    {
                        AktieSPLITTINGFAKTOR = 1;
                    }

                    //Bereinigung auf letzten Kurs
                    KursCloseBereinigt = KursClose * SPLITTINGFAKTOR / AktieSPLITTINGFAKTOR;
                    KursCloseUnbereinigt = KursClose;

                    DATUM = FIMANDatenbank.DoubleMyDataReader(myDataReader, "DATUM");
                    KursDatum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "KURSDATUM");
                    ERSATZ1 = FIMANDatenbank.StringMyDataReader(myDataReader, "ERSATZ1");
                    ERSATZ2 = FIMANDatenbank.StringMyDataReader(myDataReader, "ERSATZ2");
                    UID = FIMANDatenbank.StringMyDataReader(myDataReader, "UID");

                    #region Umwandlung
                    // The stored EUROFAKTOR only decides whether to convert. The factor actually
                    // applied is looked up from the row's WAEHRUNG. With a close of 100 and a
                    // factor of 0.9, the stored close becomes 90.
                    if (AktieAKTIENART != (int)ENUM_Aktienart.Rohstoff_8 && Eurofaktor != 0)
                    {
                        Eurofaktor = Helper.WaehrungsFaktor(Waehrung);
                        KursClose = KursClose * Eurofaktor;
                        KursOpen = KursOpen * Eurofaktor;
                        KursHigh = KursHigh * Eurofaktor;
                        KursLow = KursLow * Eurofaktor;
                        KursCloseBereinigt = KursCloseBereinigt * Eurofaktor;
                        KursCloseUnbereinigt = KursCloseUnbereinigt * Eurofaktor;
                    }
                    #endregion

                    booRueckmeldung = true;
                }
            }
            catch (Exception ex)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_auslesen", ex);
                throw;
            }
            return booRueckmeldung;
        }

        private bool Auslesen(bool booRueckmeldung, DbCommand cmd, FIMANAktienName AktienName)
        {
            try
            {
                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    Leer();
                    NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                    IntradayYahoo = "";
                    mAKTIENFIRMA = FIMANDatenbank.StringMyDataReader(myDataReader, "AKTIENFIRMA");
                    WKN = FIMANDatenbank.StringMyDataReader(myDataReader, "WKN");
                    ISIN = FIMANDatenbank.StringMyDataReader(myDataReader, "ISIN");
                    TICKER = FIMANDatenbank.StringMyDataReader(myDataReader, "KUERZEL");
                    PROVIDER = FIMANDatenbank.StringMyDataReader(myDataReader, "PROVIDER");
                    Info = FIMANDatenbank.StringMyDataReader(myDataReader, "INFO");
                    KursClose = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURS");
                    KursOpen = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSOPEN");
                    KursHigh = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSHIGH");
                    KursLow = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSLOW");
                    Eurofaktor = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EUROFAKTOR");
                    Umsatz = FIMANDatenbank.DoubleMyDataReader(myDataReader, "UMSATZ");
                    SPLITTINGFAKTOR = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SPLITTINGFAKTOR");
                    if (SPLITTINGFAKTOR < 1)
                    {
                        SPLITTINGFAKTOR = 1;
                    }

                    // This clamps the caller's AktienName in place.
                    if (AktienName.SPLITTINGFAKTOR < 1)
                    {
                        AktienName.SPLITTINGFAKTOR = 1;
                    }

                    //Bereinigung auf letzten Kurs
                    KursCloseBereinigt = KursClose * SPLITTINGFAKTOR / AktienName.SPLITTINGFAKTOR;
                    KursCloseUnbereinigt = KursClose;

                    DATUM = FIMANDatenbank.DoubleMyDataReader(myDataReader, "DATUM");
                    KursDatum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "KURSDATUM");
                    ERSATZ1 = FIMANDatenbank.StringMyDataReader(myDataReader, "ERSATZ1");
                    ERSATZ2 = FIMANDatenbank.StringMyDataReader(myDataReader, "ERSATZ2");
                    Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "WAEHRUNG");
                    UID = FIMANDatenbank.StringMyDataReader(myDataReader, "UID");

                    #region Umrechnung
                    // The conversion is the same as in the double-argument overload, but the stock
                    // type and split factor come from AktienName.
                    if (AktienName.AKTIENART != (int)ENUM_Aktienart.Rohstoff_8 && Eurofaktor != 0)
                    {
                        Eurofaktor = Helper.WaehrungsFaktor(Waehrung);
                        KursClose = KursClose * Eurofaktor;
                        KursOpen = KursOpen * Eurofaktor;
                        KursHigh = KursHigh * Eurofaktor;
                        KursLow = KursLow * Eurofaktor;
                        KursCloseBereinigt = KursCloseBereinigt * Eurofaktor;
                        KursCloseUnbereinigt = KursCloseUnbereinigt * Eurofaktor;
                    }
                    #endregion

                    booRueckmeldung = true;
                }
            }
            catch (Exception ex)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_auslesen", ex);
                throw;
            }
            return booRueckmeldung;
        }

        /// <summary>
        /// This always returns a new object. With no matching row it stays at its defaults, so
        /// callers cannot tell "nothing found" from the result being null. Only Kurs, Eurofaktor,
        /// Datum, Kursdatum, Aktienfirma and UID are filled.
        /// </summary>
        private static FIMANAktienKurs Auslesen(DbCommand cmd)
        {
            var LOBJ_rückmeldung = new FIMANAktienKurs();
            FIMANAktienKurs LOBJ_FIMANAktienKurs = LOBJ_rückmeldung;
            try
            {
                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    LOBJ_FIMANAktienKurs.IntradayYahoo = "";
                    LOBJ_FIMANAktienKurs.KursClose = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Kurs");
                    LOBJ_FIMANAktienKurs.Eurofaktor = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Eurofaktor");
                    LOBJ_FIMANAktienKurs.DATUM = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Datum");
                    LOBJ_FIMANAktienKurs.KursDatum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Kursdatum");
                    // This goes through the setter, so the name is cut to 40 characters here.
                    LOBJ_FIMANAktienKurs.AKTIENFIRMA = FIMANDatenbank.StringMyDataReader(myDataReader, "Aktienfirma");
                    LOBJ_FIMANAktienKurs.UID = FIMANDatenbank.StringMyDataReader(myDataReader, "UID");
                }
            }
            catch (Exception ex)
            {
                LOBJ_rückmeldung = null;
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_auslesen", ex);
                throw;
            }
            return LOBJ_rückmeldung;
        }

        /// <summary>
        /// This normalizes the fields before writing. It cuts them to the column lengths, fills
        /// defaults and maps currency names to codes.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            try
            {
                //Längenprüfungen
                mAKTIENFIRMA = mAKTIENFIRMA.Trim();
                mAKTIENFIRMA = FIMANDatenbank.LaengenPrüfung(mAKTIENFIRMA, 40);
                // Only an empty string gets the "manuell" default. A null PROVIDER stays null.
                if (PROVIDER == "")
                {
                    PROVIDER = "manuell";
                }
                PROVIDER = FIMANDatenbank.LaengenPrüfung(PROVIDER, 40);
                if (Info == "" || Info == null)
                {
                    Info = "manuell";
                }
                Info = FIMANDatenbank.LaengenPrüfung(Info, 40);
                UID = FIMANDatenbank.LaengenPrüfung(UID, 50);
                ERSATZ1 = FIMANDatenbank.LaengenPrüfung(ERSATZ1, 40);
                ERSATZ2 = FIMANDatenbank.LaengenPrüfung(ERSATZ2, 40);
                // Long forms are mapped to three-letter codes before the length check, so that
                // "Euro" is not cut to a different string.
                if (Waehrung == "Euro")
                {
                    Waehrung = "EUR";
                }

                if (Waehrung == "Dollar")
                {
                    Waehrung = "USD";
                }

                // The null check comes after the mappings and before LaengePruefungWaehrung, which
                // is then never given null.
                if (Waehrung == null)
                {
                    Waehrung = "";
                }

                Waehrung = LaengePruefungWaehrung(Waehrung);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_Kuerse_pruefen", ex);
                throw;
            }
        }

        #region KurseEinlesen

        //Kurse bestimmen
        public DataTable UebernahmeKurs(DataTable DTImport)
        {
            // The column names are looked up without regard to case, so "Provider" finds the
            // Provider column.
            DataRow DR_Import_Kurse = null;
            try
            {
                DR_Import_Kurse = DTImport.NewRow();
                DR_Import_Kurse["Nr"] = NR;
                DR_Import_Kurse["Aktienfirma"] = mAKTIENFIRMA;
                DR_Import_Kurse["ISIN"] = ISIN;
                DR_Import_Kurse["WKN"] = WKN;
                DR_Import_Kurse["INFO"] = Info;
                DR_Import_Kurse["KUERZEL"] = TICKER;
                DR_Import_Kurse["ERSATZ1"] = ERSATZ1;
                DR_Import_Kurse["ERSATZ2"] = ERSATZ2;
                DR_Import_Kurse["UMSATZ"] = Umsatz;
                DR_Import_Kurse["SPLITTINGFAKTOR"] = SPLITTINGFAKTOR;
                DR_Import_Kurse["KURSOPEN"] = KursOpen;
                DR_Import_Kurse["KURSHIGH"] = KursHigh;
                DR_Import_Kurse["KURSLOW"] = KursLow;
                DR_Import_Kurse["EUROFAKTOR"] = Eurofaktor;
                DR_Import_Kurse["Provider"] = PROVIDER;
                DR_Import_Kurse["Kurs"] = KursClose;
                DR_Import_Kurse["KursDatum"] = KursDatum;
                DR_Import_Kurse["DATUM"] = DATUM;
                DR_Import_Kurse["WAEHRUNG"] = Waehrung;
                DR_Import_Kurse["UID"] = UID;
                // The new row is added in the Added state, so SaveDataTable inserts it into the
                // staging table.
                DTImport.Rows.Add(DR_Import_Kurse);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_UebernahmeKurs", ex);
                throw;
            }

            return DTImport;
        }

        public static int SaveDataTable(System.Data.DataTable dtImport, string strSQL, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            int intCount = -1;

            // For keineDatenbank_0 nothing is written and -1 is returned. Callers take -1 as
            // failure.
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                    System.Data.SqlClient.SqlConnection con1 = FIMANDatenbank.GetConnectionSql(LSQLServer);
                    intCount = SaveDataTable(dtImport, strSQL, con1, LMandant, LSQLServer);
                    break;

                case DatenbankFormat.SQLCompact_5:
                    System.Data.SqlServerCe.SqlCeConnection con2 = FIMANDatenbank.GetConnectionSqlCe(LSQLServer);
                    intCount = SaveDataTable(dtImport, strSQL, con2, LMandant, LSQLServer);
                    break;

                case DatenbankFormat.keineDatenbank_0:
                    break;
            }
            return intCount;
        }

        /// <summary>
        /// The steps run in a fixed order. First AKTIENIMPORT is emptied, then the DataTable is
        /// written into it, then strSQL moves rows from there into AKTIENKURSE. Running strSQL
        /// before the staging step would copy stale rows.
        /// </summary>
        private static int SaveDataTable(DataTable dtImport, string strSQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            int intCount = -1;
            try
            {
                //Vorbereiten des Command Objektes
                DbCommand myCmd = FIMANDatenbank.Command(LSQLServer);
                myCmd.CommandText = strSQL;
                myCmd.Connection = con;

                DbDataAdapter myAdapter = FIMANDatenbank.DataAdapter(LSQLServer, strSQL, con);
                try
                {
                    FIMANDatenbank.GetTimeout(myCmd, LMandant);
                    // Open is called directly rather than through conOpen, so the connection must
                    // arrive closed.
                    con.Open();
                    myCmd = FIMANDatenbank.Command(LSQLServer);
                    // The staging table is cleared on every import so that only this batch is
                    // copied on.
                    myCmd.CommandText = "DELETE FROM AKTIENIMPORT";
                    myCmd.Connection = con;
                    myCmd.ExecuteNonQuery();

                    myAdapter = FIMANDatenbank.DataAdapter(LSQLServer, "", con);
                    myAdapter.SelectCommand.CommandText = "SELECT * FROM AKTIENIMPORT";
                    myAdapter.SelectCommand.CommandType = System.Data.CommandType.Text;
                    // The command builder derives the INSERT from SELECT * FROM AKTIENIMPORT. The
                    // DataTable columns must therefore match the staging table's columns by name.
                    FIMANDatenbank.CommandBuilder(LSQLServer, myAdapter);

                    // Only rows in the Added state are inserted, which is the state UebernahmeKurs
                    // leaves them in.
                    myAdapter.Update(dtImport);

                    myCmd = FIMANDatenbank.Command(LSQLServer);
                    myCmd.CommandText = strSQL;
                    myCmd.Connection = con;
                    FIMANDatenbank.GetTimeout(myCmd, LMandant);
                    myCmd.CommandType = System.Data.CommandType.Text;

                    // The result is the number of rows strSQL inserted into AKTIENKURSE, meaning
                    // the prices that were not there yet. It is 0 when every imported price
                    // already existed.
                    intCount = myCmd.ExecuteNonQuery();
                }
                catch (Exception ex)
                {
                    intCount = -1;
                    FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_SaveDataTable", ex);
                    throw;
                }
                finally
                {
                    con.Close();
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs:SaveDataTable", ex);
                throw;
            }
            return intCount;
        }

        #region SQLCommand
        /// <summary>
        /// The passed column is ignored and a new one is always created. Type names must be full
        /// names such as "System.Int32", or Type.GetType returns null.
        /// </summary>
        private static DataColumn ImportSpalte(DataColumn dc, string LStrTyp, string LStrSpaltennamen, bool LBooUnique)
        {
            dc = new DataColumn();
            dc.DataType = Type.GetType(LStrTyp);
            dc.ColumnName = LStrSpaltennamen;
            dc.Unique = LBooUnique;
            return dc;
        }

        /// <summary>
        /// This builds the in-memory staging table. The column names must match AKTIENIMPORT for
        /// the command builder in SaveDataTable.
        /// </summary>
        public static DataTable CreateImportTable(string strTabellenName)
        {
            var LOBJ_rückmeldung = new DataTable(strTabellenName);
            try
            {
                DataColumn LOBJ_DC = null;
                LOBJ_DC = ImportSpalte(LOBJ_DC, "System.Int32", "Nr", false);
                LOBJ_rückmeldung.Columns.Add(LOBJ_DC);

                LOBJ_DC = ImportSpalte(LOBJ_DC, "System.String", "Provider", false);
                LOBJ_rückmeldung.Columns.Add(LOBJ_DC);

                LOBJ_DC = ImportSpalte(LOBJ_DC, "System.String", "INFO", false);
                LOBJ_rückmeldung.Columns.Add(LOBJ_DC);

                LOBJ_DC = ImportSpalte(LOBJ_DC, "System.String", "Aktienfirma", false);
                LOBJ_rückmeldung.Columns.Add(LOBJ_DC);

                LOBJ_DC = ImportSpalte(LOBJ_DC, "System.String", "ISIN", false);
                LOBJ_rückmeldung.Columns.Add(LOBJ_DC);

                LOBJ_DC = ImportSpalte(LOBJ_DC, "System.String", "KUERZEL", false);
                LOBJ_rückmeldung.Columns.Add(LOBJ_DC);

                LOBJ_DC = ImportSpalte(LOBJ_DC, "System.String", "WKN", false);
                LOBJ_rückmeldung.Columns.Add(LOBJ_DC);

                LOBJ_DC = ImportSpalte(LOBJ_DC, "System.DateTime", "KursDatum", false);
                LOBJ_rückmeldung.Columns.Add(LOBJ_DC);

                LOBJ_DC = ImportSpalte(LOBJ_DC, "System.Double", "Kurs", false);
                LOBJ_rückmeldung.Columns.Add(LOBJ_DC);

                // Splittingfaktor and DATUM are Int32 here, while the class holds them as doubles,
                // so values with fractions do not keep their fractional part in this table.
                LOBJ_DC = ImportSpalte(LOBJ_DC, "System.Int32", "Splittingfaktor", false);
                LOBJ_rückmeldung.Columns.Add(LOBJ_DC);

                LOBJ_DC = ImportSpalte(LOBJ_DC, "System.Int32", "DATUM", false);
                LOBJ_rückmeldung.Columns.Add(LOBJ_DC);

                LOBJ_DC = ImportSpalte(LOBJ_DC, "System.String", "ERSATZ1", false);
                LOBJ_rückmeldung.Columns.Add(LOBJ_DC);

                LOBJ_DC = ImportSpalte(LOBJ_DC, "System.String", "ERSATZ2", false);
                LOBJ_rückmeldung.Columns.Add(LOBJ_DC);

                LOBJ_DC = ImportSpalte(LOBJ_DC, "System.Double", "UMSATZ", false);
                LOBJ_rückmeldung.Columns.Add(LOBJ_DC);

                LOBJ_DC = ImportSpalte(LOBJ_DC, "System.Double", "KURSOPEN", false);
                LOBJ_rückmeldung.Columns.Add(LOBJ_DC);

                LOBJ_DC = ImportSpalte(LOBJ_DC, "System.Double", "KURSHIGH", false);
                LOBJ_rückmeldung.Columns.Add(LOBJ_DC);

                LOBJ_DC = ImportSpalte(LOBJ_DC, "System.Double", "KURSLOW", false);
                LOBJ_rückmeldung.Columns.Add(LOBJ_DC);

                LOBJ_DC = ImportSpalte(LOBJ_DC, "System.Double", "EUROFAKTOR", false);
                LOBJ_rückmeldung.Columns.Add(LOBJ_DC);

                LOBJ_DC = ImportSpalte(LOBJ_DC, "System.String", "WAEHRUNG", false);
                LOBJ_rückmeldung.Columns.Add(LOBJ_DC);

                LOBJ_DC = ImportSpalte(LOBJ_DC, "System.String", "UID", false);
                LOBJ_rückmeldung.Columns.Add(LOBJ_DC);

                // Make the ID column the primary key column.
                DataColumn[] LOBJ_DCes = new DataColumn[1];
                LOBJ_DCes[0] = LOBJ_rückmeldung.Columns["Nr"];
                LOBJ_rückmeldung.PrimaryKey = LOBJ_DCes;
            }
            catch (Exception ex)
            {
                LOBJ_rückmeldung = null;
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs:CreateImportTable", ex);
                throw;
            }
            return LOBJ_rückmeldung;
        }

        /// <summary>
        /// This copies staging rows into AKTIENKURSE unless a row with the same ticker and
        /// KURSDATUM exists. A NULL ticker never equals anything in SQL, so such rows are always
        /// inserted. Duplicates inside one import batch are not filtered against each other.
        /// </summary>
        public static string SQLCommandKUERZEL()
        {
            const string LStr_SQL = "Insert into AKTIENKURSE " +
            "             ( " +
            "              Aktienfirma,    " +
            "              PROVIDER,       " +
            "              Kurs,           " +
            "              SPLITTINGFAKTOR, " +
            "              EUROFAKTOR,     " +
            "              KURSDATUM, " +
            "              DATUM,   " +
            "              WKN,  " +
            "              ISIN,  " +
            "              KUERZEL,  " +
            "              INFO,  " +
            "              WAEHRUNG,  " +
            "              UID,     " +
            "              ERSATZ1,  " +
            "              ERSATZ2,  " +
            "              UMSATZ,   " +
            "              KURSLOW,  " +
            "              KURSHIGH, " +
            "              KURSOPEN  " +
            "              ) " +
                    "  " +
            "  select 	Aktienfirma,    " +
            "            PROVIDER,  " +
            "            Kurs,      " +
            "            SPLITTINGFAKTOR,   " +
            "            EUROFAKTOR,    " +
            "            KURSDATUM,    " +
            "            DATUM,    " +
            "            WKN,    " +
            "            ISIN,    " +
            "            KUERZEL,    " +
            "            INFO,    " +
            "            WAEHRUNG,    " +
            "            UID,     " +
            "            ERSATZ1,    " +
            "            ERSATZ2,    " +
            "            UMSATZ,    " +
            "            KURSLOW,    " +
            "            KURSHIGH,    " +
            "            KURSOPEN    " +
            "  from AKTIENIMPORT " +
            "  where NOT EXISTS         " +
            "   ( " +
            "  select KUERZEL, KURSDATUM from AKTIENKURSE " +
            "  WHERE AKTIENIMPORT.KURSDATUM = AKTIENKURSE.KURSDATUM AND " +
            "        AKTIENIMPORT.KUERZEL   = AKTIENKURSE.KUERZEL " +
            "  ) ";
            return LStr_SQL;
        }

        /// <summary>
        /// The same copy as SQLCommandKUERZEL, with the existence test on WKN and KURSDATUM.
        /// </summary>
        public static string SQLCommandWKN()
        {
            const string LStr_SQL = "Insert into AKTIENKURSE " +
                    "             ( " +
                    "              Aktienfirma,    " +
                    "              PROVIDER,       " +
                    "              Kurs,           " +
                    "              SPLITTINGFAKTOR, " +
                    "              EUROFAKTOR,     " +
                    "              KURSDATUM, " +
                    "              DATUM,   " +
                    "              WKN,  " +
                    "              ISIN,  " +
                    "              KUERZEL,  " +
                    "              INFO,  " +
                    "              WAEHRUNG,  " +
                    "              UID,     " +
                    "              ERSATZ1,  " +
                    "              ERSATZ2,  " +
                    "              UMSATZ,   " +
                    "              KURSLOW,  " +
                    "              KURSHIGH, " +
                    "              KURSOPEN  " +
                    "              ) " +
            "  " +
            "  select 	Aktienfirma,    " +
            "            PROVIDER,  " +
            "            Kurs,      " +
            "            SPLITTINGFAKTOR,   " +
            "            EUROFAKTOR,    " +
            "            KURSDATUM,    " +
            "            DATUM,    " +
            "            WKN,    " +
            "            ISIN,    " +
            "            KUERZEL,    " +
            "            INFO,    " +
            "            WAEHRUNG,    " +
            "            UID,     " +
            "            ERSATZ1,    " +
            "            ERSATZ2,    " +
            "            UMSATZ,    " +
            "            KURSLOW,    " +
            "            KURSHIGH,    " +
            "            KURSOPEN    " +
            "  from AKTIENIMPORT " +
            "  where NOT EXISTS         " +
            "   ( " +
             "  select WKN, KURSDATUM from AKTIENKURSE " +
            "  WHERE AKTIENIMPORT.KURSDATUM = AKTIENKURSE.KURSDATUM AND " +
            "        AKTIENIMPORT.WKN       = AKTIENKURSE.WKN " +
            "  ) ";
            return LStr_SQL;
        }

        /// <summary>
        /// The same copy as SQLCommandKUERZEL, with the existence test on ISIN and KURSDATUM.
        /// </summary>
        public static string SQLCommandISIN()
        {
            const string LStr_SQL = "Insert into AKTIENKURSE " +
                    "             ( " +
                    "              Aktienfirma,    " +
                    "              PROVIDER,       " +
                    "              Kurs,           " +
                    "              SPLITTINGFAKTOR, " +
                    "              EUROFAKTOR,     " +
                    "              KURSDATUM, " +
                    "              DATUM,   " +
                    "              WKN,  " +
                    "              ISIN,  " +
                    "              KUERZEL,  " +
                    "              INFO,  " +
                    "              WAEHRUNG,  " +
                    "              UID,     " +
                    "              ERSATZ1,  " +
                    "              ERSATZ2,  " +
                    "              UMSATZ,   " +
                    "              KURSLOW,  " +
                    "              KURSHIGH, " +
                    "              KURSOPEN  " +
                    "              ) " +
            "  " +
            "  select 	Aktienfirma,    " +
            "            PROVIDER,  " +
            "            Kurs,      " +
            "            SPLITTINGFAKTOR,   " +
            "            EUROFAKTOR,    " +
            "            KURSDATUM,    " +
            "            DATUM,    " +
            "            WKN,    " +
            "            ISIN,    " +
            "            KUERZEL,    " +
            "            INFO,    " +
            "            WAEHRUNG,    " +
            "            UID,     " +
            "            ERSATZ1,    " +
            "            ERSATZ2,    " +
            "            UMSATZ,    " +
            "            KURSLOW,    " +
            "            KURSHIGH,    " +
            "            KURSOPEN    " +
            "  from AKTIENIMPORT " +
            "  where NOT EXISTS         " +
            "   ( " +
             "  select ISIN, KURSDATUM from AKTIENKURSE " +
            "  WHERE AKTIENIMPORT.KURSDATUM = AKTIENKURSE.KURSDATUM AND " +
            "        AKTIENIMPORT.ISIN      = AKTIENKURSE.ISIN " +
            "  ) ";
            return LStr_SQL;
        }
        #endregion
        #region Wochen Hoch
        /// <summary>
        /// This finds all rows whose price equals the highest price of the stock within the period.
        /// The inner query determines that price, and the outer filter limits it again to the
        /// stock, currency and period.
        /// </summary>
        private static string SQLMax(DatenbankFormat format)
        {
            string LStr_SQL = "SELECT * FROM AKTIENKURSE " +
                                        "Where kurs     = ( " +
                                                        "Select         Max(kurs) from AKTIENKURSE  where " +
                                                        "(WKN    =@wkn1              or  " +
                                                        "ISIN    =@isin1             or  " +
                                                        "KUERZEL =@KUERZEL1)         and " +
                                                        "DATUM   >=@DatumVon1        and " +
                                                        "DATUM   <=@DatumBis1)       and " +
                                                        "(WAEHRUNG = @Waehrung and WAEHRUNG != '' ) and " +
                                                        "                            " +
                                                        "(              " +
                                                        "WKN     =@wkn2              or  " +
                                                        "ISIN    =@isin2             or  " +
                                                        "KUERZEL =@KUERZEL2)         and " +
                                        "DATUM   >=@DatumVon2        and " +
                                        "DATUM   <=@DatumBis1        ";
            return LStr_SQL;
        }

        /// <summary>
        /// The same as SQLMax, with the lowest price instead.
        /// </summary>
        private static string SQLMin(DatenbankFormat format)
        {
            string LStr_SQL = "SELECT * FROM AKTIENKURSE " +
                                        "Where          " +
                                        "kurs = ( " +
                                        "Select         Min(kurs) from AKTIENKURSE  where " +
                                        "(WKN        =@wkn1         or   " +
                                        "ISIN        =@isin1        or  " +
                                        "KUERZEL     =@KUERZEL1)    and " +
                                        "DATUM       >=@DatumVon1   and " +
                                        "DATUM       <=@DatumBis1)  and " +
                                        "(WAEHRUNG = @Waehrung and WAEHRUNG != '' ) and " +
                                        "                           " +
                                        "(              " +
                                        "WKN         =@wkn2         or  " +
                                        "ISIN        =@isin2        or  " +
                                        "KUERZEL     =@KUERZEL2)    and " +
                                        "DATUM       >=@DatumVon2   and " +
                                        "DATUM       <=@DatumBis1   ";

            return LStr_SQL;
        }

        //Parameter WKN; ISIN;   KUERZEL; 1ste Woche von bis; FIMANAktienKurs;
        public static FIMANAktienKurs WochenHoch(string LStr_WKN, string LStr_ISIN, string LStr_Kuerzel, string LStr_Waehrung, DateTime LDat_DatumVon, DateTime LDat_DatumBis, SQLDatenbank LSQLServer, ENUM_DB LEnu_ZugriffsArt, FIMANMandant LMandant)
        {
            // SQLMax ignores the format argument, so both providers get the same SQL.
            string LStr_SQLMax = SQLMax(LSQLServer.SQLDatenbankFormat);
            return WochenAuslesen(LStr_SQLMax, LStr_WKN, LStr_ISIN, LStr_Kuerzel, LStr_Waehrung, LDat_DatumVon, LDat_DatumBis, LSQLServer, LMandant);
        }

        public static FIMANAktienKurs WochenTief(string LStr_WKN, string LStr_ISIN, string LStr_Kuerzel, string LStr_Waehrung, DateTime LDat_DatumVon, DateTime LDat_DatumBis, SQLDatenbank LSQLServer, ENUM_DB LEnu_ZugriffsArt, FIMANMandant LMandant)
        {
            string LStr_SQLMin = SQLMin(LSQLServer.SQLDatenbankFormat);
            return WochenAuslesen(LStr_SQLMin, LStr_WKN, LStr_ISIN, LStr_Kuerzel, LStr_Waehrung, LDat_DatumVon, LDat_DatumBis, LSQLServer, LMandant);
        }

        private static FIMANAktienKurs WochenAuslesen(string LStrSQL, string LStr_WKN, string LStr_ISIN, string LStr_Kuerzel, string LStr_Waehrung, DateTime LDat_DatumVon, DateTime LDat_DatumBis, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            FIMANAktienKurs LOBJ_rückmeldung;
            try
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.Connection = con;
                bool copen = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    cmd.CommandText = LStrSQL;
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@wkn1", DbType.String, LSQLServer, LStr_WKN));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@isin1", DbType.String, LSQLServer, LStr_ISIN));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@kuerzel1", DbType.String, LSQLServer, LStr_Kuerzel));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@DatumVon1", DbType.DateTime, LSQLServer, LDat_DatumVon));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@DatumBis1", DbType.DateTime, LSQLServer, LDat_DatumBis));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, LStr_Waehrung));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@wkn2", DbType.String, LSQLServer, LStr_WKN));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@isin2", DbType.String, LSQLServer, LStr_ISIN));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@kuerzel2", DbType.String, LSQLServer, LStr_Kuerzel));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@DatumVon2", DbType.DateTime, LSQLServer, LDat_DatumVon));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@DatumBis2", DbType.DateTime, LSQLServer, LDat_DatumBis));
                    copen = FIMANDatenbank.conOpen(con);
                    // When several rows share the extreme price, the object keeps the values of
                    // the last row read.
                    LOBJ_rückmeldung = Auslesen(cmd);
                }
                catch (Exception ex)
                {
                    LOBJ_rückmeldung = null;
                    FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_WochenAuslesen", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(copen, con);
                }
            }
            catch (Exception)
            {
                throw;
            }

            return LOBJ_rückmeldung;
        }

        private static FIMANAktienKurs WochenAuslesen(string LStrSQL, string LStr_WKN, string LStr_ISIN, string LStr_Kuerzel, string LStr_Waehrung, DateTime LDat_DatumVon, DateTime LDat_DatumBis, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            var LOBJ_rückmeldung = new FIMANAktienKurs();
            // The connection is created here and closed by the overload through conClose.
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            LOBJ_rückmeldung = WochenAuslesen(LStrSQL, LStr_WKN, LStr_ISIN, LStr_Kuerzel, LStr_Waehrung, LDat_DatumVon, LDat_DatumBis, con, LMandant, LSQLServer);
            return LOBJ_rückmeldung;
        }
        #endregion
        #region Read
        #region Currency
        /// <summary>
        /// A failure is written both to the application log and to the error log, so the connection
        /// path and the reading path can be told apart.
        /// </summary>
        private static List<string> Waehrungen_ermitteln(FIMANAktienName AktienName, double LDou_Datum_von, double LDou_Datum_bis, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            List<string> LList_rückmeldung = new List<string>();
            bool copen = false;
            try
            {
                // GROUP BY gives each currency once. A key only matches when both the stored
                // column and the passed value are non-empty. The stock number is compared as text
                // against AKTIENFIRMA.
                string LStr_SQL = "Select WAEHRUNG from AKTIENKURSE where " +
                                "((AKTIENFIRMA = @AKTIENFIRMA_Name AND AKTIENFIRMA != '') or " +
                                "(AKTIENFIRMA = @AKTIENFIRMA_Nummer AND AKTIENFIRMA != '') OR " +
                                "(WKN = @WKN AND WKN != '') OR " +
                                "(ISIN = @ISIN AND ISIN != '') OR " +
                                "(KUERZEL = @IntradayYahoo AND KUERZEL != '')) AND " +
                                "(DATUM >= @DATUM_VON and DATUM <= @DATUM_BIS) GROUP BY WAEHRUNG ";
                copen = FIMANDatenbank.conOpen(con);
                var cmd = FIMANDatenbank.Command(LSQLServer);
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.Connection = con;
                cmd.CommandText = LStr_SQL;
                // The name is cut to 40 characters to match how names are stored. The other keys
                // are cut to 250.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AKTIENFIRMA_Name", DbType.String, LSQLServer, Help.LaengePruefung(AktienName.AKTIE, 40)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AKTIENFIRMA_Nummer", DbType.String, LSQLServer, AktienName.NR.ToString()));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, Help.LaengePruefung(AktienName.WKN, 250)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, Help.LaengePruefung(AktienName.ISIN, 250)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@IntradayYahoo", DbType.String, LSQLServer, Help.LaengePruefung(AktienName.IntradayYahoo, 250)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_VON", DbType.Double, LSQLServer, LDou_Datum_von));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_BIS", DbType.Double, LSQLServer, LDou_Datum_bis));

                try
                {
                    // conOpen is called again after the earlier call above, so it must cope with a
                    // connection that is already open.
                    copen = FIMANDatenbank.conOpen(con);
                    DbDataReader myDataReader = cmd.ExecuteReader();
                    while (myDataReader.Read())
                    {
                        string CNY = FIMANDatenbank.StringMyDataReader(myDataReader, "WAEHRUNG");
                        LList_rückmeldung.Add(CNY);
                    }
                }
                catch (Exception ex)
                {
                    FIMANLogging.Add("FIMANAktienKurse:Liste", ex.Message, Konstanten.FassadeVersion(), LSQLServer, LMandant);
                    FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_Waehrungen_ermitteln", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(copen, con);
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.Add("FIMANAktienKurse:ListeDBConnection", ex.Message, Konstanten.FassadeVersion(), LSQLServer, LMandant);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(copen, con);
            }
            return LList_rückmeldung;
        }

        private static List<string> Waehrungen_ermitteln(FIMANAktienName AktienName, double LDou_Datum_von, double LDou_Datum_bis, SqlConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            List<string> LList_rückmeldung = new List<string>();
            bool copen = false;
            try
            {
                string LStr_SQL = "Select WAEHRUNG from AKTIENKURSE where " +
                                "((AKTIENFIRMA = @AKTIENFIRMA_Name AND AKTIENFIRMA != '') or " +
                                "(AKTIENFIRMA = @AKTIENFIRMA_Nummer AND AKTIENFIRMA != '') OR " +
                                "(WKN = @WKN AND WKN != '') OR " +
                                "(ISIN = @ISIN AND ISIN != '') OR " +
                                "(KUERZEL = @IntradayYahoo AND KUERZEL != '')) AND " +
                                "(DATUM >= @DATUM_VON and DATUM <= @DATUM_BIS) GROUP BY WAEHRUNG ";
                copen = FIMANDatenbank.conOpen(con);
                var cmd = new SqlCommand();
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.Connection = con;
                cmd.CommandText = LStr_SQL;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AKTIENFIRMA_Name", SqlDbType.VarChar, Help.LaengePruefung(AktienName.AKTIE, 40)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AKTIENFIRMA_Nummer", SqlDbType.VarChar, AktienName.NR.ToString()));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WKN", SqlDbType.VarChar, Help.LaengePruefung(AktienName.WKN, 250)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ISIN", SqlDbType.VarChar, Help.LaengePruefung(AktienName.ISIN, 250)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@IntradayYahoo", SqlDbType.VarChar, Help.LaengePruefung(AktienName.IntradayYahoo, 250)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_VON", SqlDbType.Float, LDou_Datum_von));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_BIS", SqlDbType.Float, LDou_Datum_bis));

                try
                {
                    copen = FIMANDatenbank.conOpen(con);
                    SqlDataReader myDataReader = cmd.ExecuteReader();
                    while (myDataReader.Read())
                    {
                        string CNY = FIMANDatenbank.StringMyDataReader(myDataReader, "WAEHRUNG");
                        LList_rückmeldung.Add(CNY);
                    }
                }
                catch (Exception ex)
                {
                    FIMANLogging.Add("FIMANAktienKurse:ListeSQLConnection", ex.Message, Konstanten.FassadeVersion(), LSQLServer, LMandant);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(copen, con);
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs:Waehrungen_ermitteln", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(copen, con);
            }
            return LList_rückmeldung;
        }

        public static List<string> Waehrungen_ermitteln(FIMANAktienName AktienName, double LDou_Datum_von, double LDou_Datum_bis, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // For keineDatenbank_0 the list comes back empty.
            List<string> LList_rückmeldung = new List<string>();
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                    SqlConnection con2 = FIMANDatenbank.GetConnectionSql(LSQLServer);
                    LList_rückmeldung = Waehrungen_ermitteln(AktienName, LDou_Datum_von, LDou_Datum_bis, con2, LMandant, LSQLServer);
                    break;

                case DatenbankFormat.SQLCompact_5:
                    SqlCeConnection con3 = FIMANDatenbank.GetConnectionSqlCe(LSQLServer);
                    LList_rückmeldung = Waehrungen_ermitteln(AktienName, LDou_Datum_von, LDou_Datum_bis, con3, LMandant, LSQLServer);
                    break;
            }

            return LList_rückmeldung;
        }
        #endregion
        //Indices
        public static List<FIMANAktienKurs> ReadListe(SQLDatenbank LSQLServer, string LStr_Waehrung, FIMANAktienName AktienName, double LDou_Datum_von, double LDou_Datum_bis, bool LBoo_StandardSortierung, FIMANMandant LMandant)
        {
            List<FIMANAktienKurs> LList_rückmeldung = new List<FIMANAktienKurs>();
            try
            {
                string SortierenNachDatumDESC = "";
                // The standard order is newest first (DESC). Otherwise the list runs oldest first.
                if (LBoo_StandardSortierung)
                {
                    SortierenNachDatumDESC = "DESC";
                }
                else
                {
                    SortierenNachDatumDESC = "ASC";
                }
                string LStr_SQL = "";
                string Waehrung = "";
                string IntradayODERKuerzel = "";
                string ODER_WKN = "";
                string ODER_ISIN = "";
                string WHERE_WKN_ODER_ISIN_ODER_Kuerzel = "";
                // All four inputs must be non-null, otherwise no query runs and an empty list is
                // returned. That outer check is also what makes the later LStr_Waehrung.Trim()
                // calls free of null.
                if (LStr_Waehrung != null && AktienName.IntradayYahoo != null && AktienName.WKN != null && AktienName.ISIN != null)
                {
                    if (LStr_Waehrung != null && LStr_Waehrung.Trim() != "")
                    {
                        Waehrung = " AND WAEHRUNG = @WAEHRUNG ";
                    }
                    if (AktienName.IntradayYahoo != null && AktienName.IntradayYahoo.Trim() != "")
                    {
                        IntradayODERKuerzel = " OR (KUERZEL = @IntradayYahoo and KUERZEL != '')";
                    }

                    if (AktienName.TICKER != null && AktienName.TICKER.Trim() != "")
                    {
                        // When both the ticker and IntradayYahoo are set, the ticker clause
                        // replaces the intraday clause, because this assignment overwrites the one
                        // above.
                        IntradayODERKuerzel = " OR (KUERZEL = @KUERZEL and KUERZEL != '')";
                    }

                    if (AktienName.WKN != null && AktienName.WKN.Trim() != "")
                    {
                        ODER_WKN = " (WKN = @WKN and WKN != '')";
                    }
                    if (AktienName.ISIN != null && AktienName.ISIN.Trim() != "")
                    {
                        // " OR " is only put in front when a WKN clause precedes it, so an
                        // ISIN-only filter starts without a dangling OR.
                        if (ODER_WKN != "")
                        {
                            ODER_ISIN = " OR ";
                        }

                        ODER_ISIN += " (ISIN = @ISIN and ISIN != '')";
                    }
                    // Example: WKN and ISIN set, ticker set gives "( (WKN = @WKN ...) OR  (ISIN =
                    // @ISIN ...) OR (KUERZEL = @KUERZEL ...))".
                    if (ODER_WKN == "" && ODER_ISIN == "" && IntradayODERKuerzel != "")
                    {
                        IntradayODERKuerzel = IntradayODERKuerzel.Substring(4);
                    }
                    WHERE_WKN_ODER_ISIN_ODER_Kuerzel = "(" + ODER_WKN + ODER_ISIN + IntradayODERKuerzel + ")";
                    LStr_SQL = "Select * from AKTIENKURSE where  " + WHERE_WKN_ODER_ISIN_ODER_Kuerzel + " AND " +
                                    "(DATUM >= @DATUM_VON and DATUM <= @DATUM_BIS) " + Waehrung + " order by DATUM " + SortierenNachDatumDESC;
                    switch (LSQLServer.SQLDatenbankFormat)
                    {
                        case DatenbankFormat.SQLCompact_5:
                            LList_rückmeldung = ReadListe(FIMANDatenbank.GetConnection(LSQLServer), LStr_SQL, LStr_Waehrung, AktienName, LDou_Datum_von, LDou_Datum_bis, LBoo_StandardSortierung, LSQLServer, LMandant);
                            break;
                        case DatenbankFormat.SQL2005Express_1:
                        case DatenbankFormat.SQL2005Server_2:
                            LList_rückmeldung = ReadListe(FIMANDatenbank.GetConnectionSql(LSQLServer), LStr_SQL, LStr_Waehrung, AktienName, LDou_Datum_von, LDou_Datum_bis, LBoo_StandardSortierung, LSQLServer, LMandant);
                            break;
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_ReadListe", ex);
                throw;
            }

            return LList_rückmeldung;
        }

        private static List<FIMANAktienKurs> ReadListe(DbConnection con, string str_SQL, string LStr_Waehrung, FIMANAktienName AktienName, double LDou_Datum_von, double LDou_Datum_bis, bool LBoo_StandardSortierung, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANAktienKurs> LList_rückmeldung = new List<FIMANAktienKurs>();
            bool copen = false;
            try
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.Connection = con;
                // Each parameter is only added when its clause was put into the SQL under the same
                // condition. Both conditions must stay identical, or the command will carry a
                // placeholder without a value.
                if (AktienName.WKN != null && AktienName.WKN.Trim() != "")
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, LaengePruefung(AktienName.WKN.Trim(), 250), 250));
                }

                if (AktienName.ISIN != null && AktienName.ISIN.Trim() != "")
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, LaengePruefung(AktienName.ISIN.Trim(), 250), 250));
                }

                if (AktienName.IntradayYahoo != null && AktienName.IntradayYahoo.Trim() != "")
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@IntradayYahoo", DbType.String, LSQLServer, LaengePruefung(AktienName.IntradayYahoo.Trim(), 250), 250));
                }

                if (AktienName.TICKER != null && AktienName.TICKER.Trim() != "")
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@KUERZEL", DbType.String, LSQLServer, LaengePruefung(AktienName.TICKER.Trim(), 250), 250));
                }

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_VON", DbType.Double, LSQLServer, LDou_Datum_von));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_BIS", DbType.Double, LSQLServer, LDou_Datum_bis));
                // A currency parameter is only added when the SQL above contains the WAEHRUNG
                // filter, which happens under the same non-blank condition.
                if (LStr_Waehrung.Trim() != "")
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@WAEHRUNG", DbType.String, LSQLServer, LStr_Waehrung));
                }

                FIMANDatenbank.GetTimeout(cmd, LMandant);

                //Hier wird der SQL aufgerufen
                cmd.CommandText = str_SQL;
                copen = FIMANDatenbank.conOpen(con);
                // The connection stays open while the reader is consumed, and the finally closes
                // it afterwards.
                LList_rückmeldung = ReadListe(cmd, AktienName, LStr_Waehrung, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_readListe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(copen, con);
            }
            return LList_rückmeldung;
        }

        private static List<FIMANAktienKurs> ReadListe(SqlConnection con, string str_SQL, string LStr_Waehrung, FIMANAktienName AktienName, double LDou_Datum_von, double LDou_Datum_bis, bool LBoo_StandardSortierung, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANAktienKurs> LList_rückmeldung = new List<FIMANAktienKurs>();
            bool copen = false;
            try
            {
                var cmd = new SqlCommand();
                cmd.Connection = con;
                if (AktienName.WKN != null && AktienName.WKN.Trim() != "")
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@WKN", SqlDbType.VarChar, LaengePruefung(AktienName.WKN.Trim(), 250), 250));
                }

                if (AktienName.ISIN != null && AktienName.ISIN.Trim() != "")
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@ISIN", SqlDbType.VarChar, LaengePruefung(AktienName.ISIN.Trim(), 250), 250));
                }

                if (AktienName.IntradayYahoo != null && AktienName.IntradayYahoo.Trim() != "")
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@IntradayYahoo", SqlDbType.VarChar, LaengePruefung(AktienName.IntradayYahoo.Trim(), 250), 250));
                }

                if (AktienName.TICKER != null && AktienName.TICKER.Trim() != "")
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@KUERZEL", SqlDbType.VarChar, LaengePruefung(AktienName.TICKER.Trim(), 250), 250));
                }

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_VON", SqlDbType.Float, LDou_Datum_von));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_BIS", SqlDbType.Float, LDou_Datum_bis));
                if (LStr_Waehrung != null && LStr_Waehrung.Trim() != "")
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@WAEHRUNG", SqlDbType.VarChar, LStr_Waehrung));
                }

                FIMANDatenbank.GetTimeout(cmd, LMandant);

                //Hier wird der SQL aufgerufen
                cmd.CommandText = str_SQL;
                copen = FIMANDatenbank.conOpen(con);
                LList_rückmeldung = ReadListe(cmd, AktienName, LStr_Waehrung, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_readListe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(copen, con);
            }
            return LList_rückmeldung;
        }

        private static List<FIMANAktienKurs> ReadListe(DbCommand cmd, FIMANAktienName AktienName, string LStr_Waehrung, FIMANMandant LMandant)
        {
            List<FIMANAktienKurs> LList_rückmeldung = new List<FIMANAktienKurs>();
            try
            {
                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANAktienKurs LOBJ_FIMANAktienKurs = new FIMANAktienKurs();
                    if (LOBJ_FIMANAktienKurs.Auslesen(false, myDataReader, AktienName, LStr_Waehrung, LMandant))
                    {
                        //Kurse doppelt und dreifach ausfiltern
                        if (LList_rückmeldung.Count > 0)
                        {
                            // This only drops a row whose DATUM equals the row added just before
                            // it. That works because the query orders by DATUM, which puts
                            // duplicates next to each other. The first row per date is kept. Since
                            // the order within one date is not fixed, which duplicate survives is
                            // up to the database.
                            if (LOBJ_FIMANAktienKurs.DATUM != LList_rückmeldung[LList_rückmeldung.Count - 1].DATUM)
                            {
                                LList_rückmeldung.Add(LOBJ_FIMANAktienKurs);
                            }
                        }
                        else
                        {
                            LList_rückmeldung.Add(LOBJ_FIMANAktienKurs);
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_readListe", ex);
                throw;
            }
            return LList_rückmeldung;
        }

        private static List<FIMANAktienKurs> ReadListe(SqlCommand cmd, FIMANAktienName AktienName, string LStr_Waehrung, FIMANMandant LMandant)
        {
            List<FIMANAktienKurs> LList_rückmeldung = new List<FIMANAktienKurs>();
            try
            {
                SqlDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANAktienKurs LOBJ_FIMANAktienKurs = new FIMANAktienKurs();
                    if (LOBJ_FIMANAktienKurs.Auslesen(false, myDataReader, AktienName, LStr_Waehrung, LMandant))
                    {
                        //Kurse doppelt und dreifach ausfiltern
                        if (LList_rückmeldung.Count > 0)
                        {
                            // The same adjacent-duplicate filter applies here. It depends on the
                            // ORDER BY DATUM in the SQL built by the public ReadListe.
                            if (LOBJ_FIMANAktienKurs.DATUM != LList_rückmeldung[LList_rückmeldung.Count - 1].DATUM)
                            {
                                LList_rückmeldung.Add(LOBJ_FIMANAktienKurs);
                            }
                        }
                        else
                        {
                            LList_rückmeldung.Add(LOBJ_FIMANAktienKurs);
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_readListe", ex);
                throw;
            }
            return LList_rückmeldung;
        }

        private bool Auslesen(bool booRueckmeldung, DbDataReader myDataReader, FIMANAktienName AktienName, string LStr_Waehrung, FIMANMandant LMandant)
        {
            try
            {
                Leer();
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                mAKTIENFIRMA = FIMANDatenbank.StringMyDataReader(myDataReader, "AKTIENFIRMA");
                WKN = FIMANDatenbank.StringMyDataReader(myDataReader, "WKN");
                ISIN = FIMANDatenbank.StringMyDataReader(myDataReader, "ISIN");
                TICKER = FIMANDatenbank.StringMyDataReader(myDataReader, "KUERZEL");
                // The ticker is mirrored into IntradayYahoo so that list entries can be matched by
                // the intraday key.
                IntradayYahoo = TICKER;
                PROVIDER = FIMANDatenbank.StringMyDataReader(myDataReader, "PROVIDER");
                Info = FIMANDatenbank.StringMyDataReader(myDataReader, "INFO");
                KursClose = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURS");
                KursOpen = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSOPEN");
                KursHigh = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSHIGH");
                KursLow = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSLOW");
                Eurofaktor = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EUROFAKTOR");
                Umsatz = FIMANDatenbank.DoubleMyDataReader(myDataReader, "UMSATZ");
                SPLITTINGFAKTOR = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SPLITTINGFAKTOR");
                // A stored factor of 0 or below would turn the adjusted price into 0 or flip its
                // sign, so anything under 1 is treated as "no split".
                if (SPLITTINGFAKTOR < 1)
                {
                    SPLITTINGFAKTOR = 1;
                }

                // This writes back into the caller's AktienName, so after one row every later row
                // of the same list sees the clamped factor as well.
                if (AktienName.SPLITTINGFAKTOR < 1)
                {
                    AktienName.SPLITTINGFAKTOR = 1;
                }

                //Bereinigung auf letzten Kurs
                KursCloseBereinigt = KursClose * SPLITTINGFAKTOR / AktienName.SPLITTINGFAKTOR;
                KursCloseUnbereinigt = KursClose;
                DATUM = FIMANDatenbank.DoubleMyDataReader(myDataReader, "DATUM");
                KursDatum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "KURSDATUM");
                ERSATZ1 = FIMANDatenbank.StringMyDataReader(myDataReader, "ERSATZ1");
                ERSATZ2 = FIMANDatenbank.StringMyDataReader(myDataReader, "ERSATZ2");
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "WAEHRUNG");
                UID = FIMANDatenbank.StringMyDataReader(myDataReader, "UID");

                #region Umrechnung
                // Commodities (Rohstoff_8) are never converted and keep the stored values.
                if (AktienName.AKTIENART != (int)ENUM_Aktienart.Rohstoff_8 && Eurofaktor != 0)
                {
                    // The factor comes from the requested currency LStr_Waehrung, not from the
                    // row's own WAEHRUNG column. The stored EUROFAKTOR is only used as a switch: 0
                    // means "do not convert". With a close of 100 and a factor of 0.9, the stored
                    // prices become 90.
                    Eurofaktor = Helper.WaehrungsFaktor(LStr_Waehrung);
                    KursClose = KursClose * Eurofaktor;
                    KursOpen = KursOpen * Eurofaktor;
                    KursHigh = KursHigh * Eurofaktor;
                    KursLow = KursLow * Eurofaktor;
                    KursCloseBereinigt = KursCloseBereinigt * Eurofaktor;
                    KursCloseUnbereinigt = KursCloseUnbereinigt * Eurofaktor;
                }
                #endregion

                booRueckmeldung = true;
            }
            catch (Exception ex)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_auslesen", ex);
                throw;
            }
            return booRueckmeldung;
        }

        private bool Auslesen(bool booRueckmeldung, SqlDataReader myDataReader, FIMANAktienName AktienName, string LStr_Waehrung, FIMANMandant LMandant)
        {
            try
            {
                Leer();
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                // Unlike the DbDataReader variant, this leaves IntradayYahoo empty instead of
                // copying the ticker. Callers that read IntradayYahoo get different results
                // depending on which reader type produced the row.
                IntradayYahoo = "";
                mAKTIENFIRMA = FIMANDatenbank.StringMyDataReader(myDataReader, "AKTIENFIRMA");
                WKN = FIMANDatenbank.StringMyDataReader(myDataReader, "WKN");
                ISIN = FIMANDatenbank.StringMyDataReader(myDataReader, "ISIN");
                TICKER = FIMANDatenbank.StringMyDataReader(myDataReader, "KUERZEL");
                PROVIDER = FIMANDatenbank.StringMyDataReader(myDataReader, "PROVIDER");
                Info = FIMANDatenbank.StringMyDataReader(myDataReader, "INFO");
                KursClose = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURS");
                KursOpen = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSOPEN");
                KursHigh = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSHIGH");
                KursLow = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSLOW");
                Eurofaktor = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EUROFAKTOR");
                Umsatz = FIMANDatenbank.DoubleMyDataReader(myDataReader, "UMSATZ");
                SPLITTINGFAKTOR = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SPLITTINGFAKTOR");
                if (SPLITTINGFAKTOR < 1)
                {
                    SPLITTINGFAKTOR = 1;
                }

                if (AktienName.SPLITTINGFAKTOR < 1)
                {
                    AktienName.SPLITTINGFAKTOR = 1;
                }

                //Bereinigung auf letzten Kurs
                KursCloseBereinigt = KursClose * SPLITTINGFAKTOR / AktienName.SPLITTINGFAKTOR;
                KursCloseUnbereinigt = KursClose;
                DATUM = FIMANDatenbank.DoubleMyDataReader(myDataReader, "DATUM");
                KursDatum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "KURSDATUM");
                ERSATZ1 = FIMANDatenbank.StringMyDataReader(myDataReader, "ERSATZ1");
                ERSATZ2 = FIMANDatenbank.StringMyDataReader(myDataReader, "ERSATZ2");
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "WAEHRUNG");
                UID = FIMANDatenbank.StringMyDataReader(myDataReader, "UID");
                #region Umrechnung
                if (AktienName.AKTIENART != (int)ENUM_Aktienart.Rohstoff_8 && Eurofaktor != 0)
                {
                    // The factor is taken from the requested currency, as in the DbDataReader
                    // variant. The Umrechnung block must stay in step with that variant.
                    Eurofaktor = Helper.WaehrungsFaktor(LStr_Waehrung);
                    KursClose = KursClose * Eurofaktor;
                    KursOpen = KursOpen * Eurofaktor;
                    KursHigh = KursHigh * Eurofaktor;
                    KursLow = KursLow * Eurofaktor;
                    KursCloseBereinigt = KursCloseBereinigt * Eurofaktor;
                    KursCloseUnbereinigt = KursCloseUnbereinigt * Eurofaktor;
                }
                #endregion
                booRueckmeldung = true;
            }
            catch (Exception ex)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_auslesen", ex);
                throw;
            }
            return booRueckmeldung;
        }

        /// <summary>
        /// This resets the instance before a row is read. KursDatum becomes the current time and
        /// SPLITTINGFAKTOR 0, which the readers then raise to 1.
        /// </summary>
        public void Leer()
        {
            NR = 0;
            mAKTIENFIRMA = "";
            WKN = "";
            ISIN = "";
            TICKER = "";
            PROVIDER = "";
            Info = "";
            KursClose = 0;
            KursOpen = 0;
            KursHigh = 0;
            KursLow = 0;
            Eurofaktor = 0;
            Umsatz = 0;
            SPLITTINGFAKTOR = 0;
            DATUM = 0;
            KursDatum = DateTime.Now;
            ERSATZ1 = "";
            ERSATZ2 = "";
            Waehrung = "";
            UID = "";
        }
        #endregion
        #region Intraday_Kurse
        private static List<FIMANAktienKurs> Intraday_TagesKurse_Laden(string LStr_SQL, int LInt_AktienNr, DateTime LDat_Datum_von, DateTime LDat_Datum_bis, DbConnection con, List<DbParameter> ParameterListe, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            List<FIMANAktienKurs> LList_rückmeldung = new List<FIMANAktienKurs>();
            bool copen = false;
            try
            {
                copen = FIMANDatenbank.conOpen(con);
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.Connection = con;
                cmd.CommandText = LStr_SQL;
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                foreach (DbParameter parameter in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(parameter.ParameterName, parameter.DbType, LSQLServer, parameter.Value));
                }

                DbDataReader myDataReader = cmd.ExecuteReader();

                try
                {
                    //Einzelkurs erzeugen

                    FIMANAktienKurs LOBJ_FIMANAktienKurs = new FIMANAktienKurs();
                    // Index 0 is always a placeholder with DATUM 0 and prices 0, so the list is
                    // never empty. Real intraday rows start at index 1.
                    LOBJ_FIMANAktienKurs.KursCloseBereinigt = 0;
                    LOBJ_FIMANAktienKurs.DATUM = 0;
                    LList_rückmeldung.Add(LOBJ_FIMANAktienKurs);

                    while (myDataReader.Read())
                    {
                        FIMANAktienKurs LOBJ_FIMANTagesKurse_Kurs = new FIMANAktienKurs();
                        Intraday_TagesKurse_leer(LOBJ_FIMANTagesKurse_Kurs);

                        LOBJ_FIMANTagesKurse_Kurs.AKTIENFIRMA = FIMANDatenbank.StringMyDataReader(myDataReader, "AKTIE");
                        LOBJ_FIMANTagesKurse_Kurs.KursClose = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSCLOSE");
                        LOBJ_FIMANTagesKurse_Kurs.KursOpen = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSOPEN");
                        LOBJ_FIMANTagesKurse_Kurs.KursHigh = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSHIGH");
                        LOBJ_FIMANTagesKurse_Kurs.KursLow = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSLOW");
                        LOBJ_FIMANTagesKurse_Kurs.Umsatz = FIMANDatenbank.DoubleMyDataReader(myDataReader, "UMSATZ");
                        // INTRADAY keeps a DateTime, which is turned into the OLE date used as
                        // DATUM elsewhere. For example, 2020-01-01 12:00 becomes 43831.5.
                        LOBJ_FIMANTagesKurse_Kurs.DATUM = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM").ToOADate();
                        // Intraday prices are not split-adjusted. The adjusted close equals the
                        // raw close.
                        LOBJ_FIMANTagesKurse_Kurs.KursCloseBereinigt = LOBJ_FIMANTagesKurse_Kurs.KursClose;
                        LList_rückmeldung.Add(LOBJ_FIMANTagesKurse_Kurs);
                    }
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs_Intraday_TagesKurse_Laden", ex);
                    throw;
                }
                finally
                {
                    myDataReader.Close();
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs:Intraday_TagesKurse_Laden", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(copen, con);
            }

            return LList_rückmeldung;
        }

        private static FIMANAktienKurs Intraday_TagesKurse_leer(FIMANAktienKurs Einzelkurs)
        {
            Einzelkurs.KursClose = 0;
            Einzelkurs.KursOpen = 0;
            Einzelkurs.KursHigh = 0;
            Einzelkurs.KursLow = 0;
            Einzelkurs.Umsatz = 0;
            // The default date is the current time as an OLE date. Every real row overwrites it.
            Einzelkurs.DATUM = DateTime.Now.ToOADate();
            Einzelkurs.NR_Aktien = 0;
            Einzelkurs.AKTIENFIRMA = "";
            Einzelkurs.WKN = "";
            Einzelkurs.ISIN = "";
            // A factor of 1 is neutral in the split arithmetic used by the daily prices.
            Einzelkurs.SPLITTINGFAKTOR = 1;
            return Einzelkurs;
        }

        public static List<FIMANAktienKurs> Intraday_TagesKurse_Laden(int LInt_AktienNr, DateTime LDat_Datum_von, DateTime LDat_Datum_bis, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANAktienKurs> LOBJA_rückmeldung = new List<FIMANAktienKurs>();
            // Both bounds are inclusive, and the rows come oldest first.
            string str_SQL = "Select * from INTRADAY where NR_AKTIE=@Nr_Aktie and DATUM >=@DatumVon and DATUM <=@DatumBis order by DATUM ASC";

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@Nr_Aktie", DbType.Int32, LSQLServer, LInt_AktienNr));
            ParameterListe.Add(FIMANDatenbank.Parameter("@DatumVon", DbType.DateTime, LSQLServer, LDat_Datum_von));
            ParameterListe.Add(FIMANDatenbank.Parameter("@DatumBis", DbType.DateTime, LSQLServer, LDat_Datum_bis));
            LOBJA_rückmeldung = Intraday_TagesKurse_Laden(str_SQL, LInt_AktienNr, LDat_Datum_von, LDat_Datum_bis, con, ParameterListe, LMandant, LSQLServer);

            return LOBJA_rückmeldung;
        }
        #endregion
        /// <summary>
        /// Exceptions are logged and not rethrown, so a failed import shows up only as a count of
        /// 0.
        /// </summary>
        public static int Import_KurseDataTable(string LStrSQL, bool LBoo_EinlesenKorrekt, System.Data.DataTable DTImport, int LInt_Anzahl_Import_Gesamt, string LStr_File_Name, string LStr_Anbieter, DateTime LDat_letztes_ImportDatum, double LDou_Beginn_Zeit, SQLDatenbank LSQLServer)
        {
            int LInt_Anzahl_Import_Korrekt = 0;
            try
            {
                // The count returned is only what strSQL inserted, not the number of rows in
                // DTImport.
                LInt_Anzahl_Import_Korrekt = Import_KurseDataTable_allgemein(LStrSQL, LBoo_EinlesenKorrekt, DTImport, LInt_Anzahl_Import_Gesamt, LStr_File_Name, LStr_Anbieter, LSQLServer);
                ImportEnde(LStr_Anbieter, LBoo_EinlesenKorrekt, LDat_letztes_ImportDatum, LInt_Anzahl_Import_Gesamt, LInt_Anzahl_Import_Korrekt, LDou_Beginn_Zeit, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs:Import_KurseDataTable", ex);
            }
            return LInt_Anzahl_Import_Korrekt;
        }

        public static int Import_KurseDataTable_allgemein(string LStrSQL, bool LBoo_EinlesenKorrekt, DataTable DTImport, int LInt_Anzahl_Import_Gesamt, string LStr_File_Name, string LStr_Anbieter, SQLDatenbank LSQLServer)
        {
            int LInt_Anzahl_Import_Korrekt = 0;

            try
            {
                if (LBoo_EinlesenKorrekt)
                {
                    var setKurse = new DataSet();
                    // A DataTable can only belong to one DataSet. Passing a table that is already
                    // in another set throws, and that is caught below.
                    setKurse.Tables.Add(DTImport);

                    LInt_Anzahl_Import_Korrekt = SaveDataTable(DTImport, LStrSQL, LSQLServer, FIMANMandant.GMandant);
                    // Any count of 0 or more counts as success, including 0 new rows when every
                    // price already existed.
                    if (LInt_Anzahl_Import_Korrekt >= 0)
                    {
                        //Import war O.K.
                        LBoo_EinlesenKorrekt = true;
                    }
                    else
                    {
                        //Fehler beim einlesen !
                        LBoo_EinlesenKorrekt = false;
                        FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs:Import_KurseDataTable_allgemein", "Die Datei " + LStr_File_Name + " wurde zwar erkannt, aber beim Import konnten die Werte nicht übernommen werden.");
                    }
                }
                else
                {
                    LBoo_EinlesenKorrekt = false;
                    FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs:Import_KurseDataTable_allgemein", "Die Datei " + LStr_File_Name + " konnte nicht eingelesen werden.");
                }
            }
            catch (Exception ex)
            {
                LBoo_EinlesenKorrekt = false;
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs:Import_KurseDataTable_allgemein", ex);
                throw;
            }

            return LInt_Anzahl_Import_Korrekt;
        }

        public static void ImportEnde(string LStr_Anbieter, bool LBoo_EinlesenKorrekt, DateTime LDat_letztes_ImportDatum, double LDou_Anzahl_Import_Gesamt, double LDou_Anzahl_Import_erkannt, double LDou_Beginn_Zeit, SQLDatenbank LSQLServer)
        {
            ImportEnde_anzeigen(LStr_Anbieter, LBoo_EinlesenKorrekt, LDou_Anzahl_Import_Gesamt, LDou_Anzahl_Import_erkannt, LDou_Beginn_Zeit, LSQLServer);
        }

        public static void ImportEnde_anzeigen(string LStr_Anbieter, bool LBoo_EinlesenKorrekt, double LDou_Anzahl_Import_Gesamt, double LDou_Anzahl_Import_erkannt, double LDou_Beginn_Zeit, SQLDatenbank LSQLServer)
        {
            try
            {
                // Summary lines are only written after a successful import. The error paths have
                // logged already.
                if (LBoo_EinlesenKorrekt)
                {
                    FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.INFO.ToString(), "FIMANAktienKurs:ImportEnde_anzeigen", "Von " + LDou_Anzahl_Import_Gesamt.ToString() + " Datensätzen, wurden " + LDou_Anzahl_Import_erkannt.ToString() + " eingelesen");
                    // The duration is the difference between two OLE dates in days and is shown as
                    // a time of day. For example, 0.5 is shown as 12:00:00. Imports of 24 hours or
                    // more wrap around.
                    double LDou_Importdauer = DateTime.Now.ToOADate() - LDou_Beginn_Zeit;
                    FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.INFO.ToString(), "FIMANAktienKurs:ImportEnde_anzeigen", "Importdauer: " + DateTime.FromOADate(LDou_Importdauer).ToString("H:mm:ss"));
                    FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.INFO.ToString(), "FIMANAktienKurs:ImportEnde_anzeigen", "Datenimport " + LStr_Anbieter + " ist beendet ...");
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog(ENUM_Exception_Typ.ERROR.ToString(), "FIMANAktienKurs:ImportEnde_anzeigen", ex);
            }
        }
        #endregion
    }
}
#pragma warning restore IDE0044, IDE1006 // Änderungsvorschlag "readonly"
#pragma warning restore CS0649 // Feld wird nie zugewiesen, und trägt demzufolge immer den Standardwert "null".
