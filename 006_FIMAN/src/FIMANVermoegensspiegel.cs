using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;

namespace FIMAN
{
    /// <summary>
    /// One row of the asset statement for a reporting date (StandDatum, stored as text) and account
    /// type; Art and ZeileBilanzgliederung fix its place in the report order.
    /// </summary>
    public class FIMANVermoegensspiegel
    {

        public int Nr { get; set; }
        public int Art { get; set; }
        public int ZeileBilanzgliederung { get; set; }
        public string Kontenart { get; set; }
        public string Konto { get; set; }
        public string Bezeichnung { get; set; }
        public string Bemerkung { get; set; }
        public string StandDatum { get; set; }
        public double SummeSoll { get; set; }
        public double SummeHaben { get; set; }
        public double SaldoSoll { get; set; }
        public double SaldoHaben { get; set; }
        public string Waehrung { get; set; }
        public int Konto_Anzahl { get; set; }

        /// <summary>
        /// Inserts this object as a new row and returns true on success; failures are logged and
        /// rethrown, so false is never returned to the caller.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string strSQL = "";
            bool booRueckmeldung = false;

            // Text fields are cut to the column limits before binding, which changes this object's
            // own property values as a side effect.
            Pruefen(LSQLServer);

            strSQL = "";
            // Nr is left out of the column list, so the database assigns it; the Nr property of
            // this object is not updated afterwards.
            strSQL += " INSERT INTO [Vermoegensspiegel]     (   ";
            strSQL += "Art                    ,   ";
            strSQL += "ZeileBilanzgliederung  ,   ";
            strSQL += "Kontenart              ,   ";
            strSQL += "Konto                  ,   ";
            strSQL += "Bezeichnung            ,   ";
            strSQL += "Bemerkung              ,   ";
            strSQL += "StandDatum             ,   ";
            strSQL += "SummeSoll              ,   ";
            strSQL += "SummeHaben             ,   ";
            strSQL += "SaldoSoll              ,   ";
            strSQL += "SaldoHaben             ,   ";
            strSQL += "Konto_Anzahl           ,   ";
            strSQL += "Waehrung           )   ";
            strSQL += "Values (               ";
            strSQL += " @Art                  ";
            strSQL += ",@ZeileBilanzgliederung";
            strSQL += ",@Kontenart            ";
            strSQL += ",@Konto                ";
            strSQL += ",@Bezeichnung          ";
            strSQL += ",@Bemerkung            ";
            strSQL += ",@StandDatum           ";
            strSQL += ",@SummeSoll            ";
            strSQL += ",@SummeHaben           ";
            strSQL += ",@SaldoSoll            ";
            strSQL += ",@SaldoHaben           ";
            strSQL += ",@Konto_Anzahl         ";
            strSQL += ",@Waehrung           )";

            // The using block disposes the connection even if conClose was skipped, while conClose
            // handles the normal close.
            using (DbConnection conn = FIMANDatenbank.GetConnection(LSQLServer))
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = strSQL;
                cmd.Connection = conn;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Art", DbType.Int32, LSQLServer, Art));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ZeileBilanzgliederung", DbType.Int32, LSQLServer, ZeileBilanzgliederung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Kontenart", DbType.String, LSQLServer, Kontenart));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto", DbType.String, LSQLServer, Konto));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bezeichnung", DbType.String, LSQLServer, Bezeichnung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bemerkung", DbType.String, LSQLServer, Bemerkung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@StandDatum", DbType.String, LSQLServer, StandDatum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SummeSoll", DbType.Double, LSQLServer, SummeSoll));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SummeHaben", DbType.Double, LSQLServer, SummeHaben));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SaldoSoll", DbType.Double, LSQLServer, SaldoSoll));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SaldoHaben", DbType.Double, LSQLServer, SaldoHaben));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Anzahl", DbType.Int32, LSQLServer, Konto_Anzahl));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                bool con_is_open = false;

                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    con_is_open = FIMANDatenbank.conOpen(conn);
                    cmd.ExecuteNonQuery();
                    booRueckmeldung = true;
                }
                catch (Exception ex)
                {
                    booRueckmeldung = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANVermoegensspiegel_add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(con_is_open, conn);
                }
            }

            return booRueckmeldung;
        }
        /// <summary>
        /// Returns all rows for one reporting date, ordered by Art and then by balance sheet line.
        /// StandDatum is compared as text, so the caller must pass exactly the stored format.
        /// </summary>
        public static List<FIMANVermoegensspiegel> ReadListe(string LStr_StandDatum, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANVermoegensspiegel> listeOpD = new List<FIMANVermoegensspiegel>();
            string sSqlOpD = "Select * from [Vermoegensspiegel] where StandDatum=@StandDatum " + " order by Art,ZeileBilanzgliederung ASC";
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@StandDatum", System.Data.DbType.String, LSQLServer, LStr_StandDatum));

            return ReadListe(sSqlOpD, LSQLServer, cmd, LMandant);
        }

        /// <summary>
        /// Same as the date-only overload, narrowed to one exact account type.
        /// </summary>
        public static List<FIMANVermoegensspiegel> ReadListe(string LStr_StandDatum, string LStr_Kontenart,  SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANVermoegensspiegel> listeOpD = new List<FIMANVermoegensspiegel>();
            string sSqlOpD = "Select * from [Vermoegensspiegel] where StandDatum=@StandDatum and Kontenart=@Kontenart " + " order by Art,ZeileBilanzgliederung ASC";
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@StandDatum", System.Data.DbType.String, LSQLServer, LStr_StandDatum));
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@Kontenart", System.Data.DbType.String, LSQLServer, LStr_Kontenart));
            return ReadListe(sSqlOpD, LSQLServer, cmd, LMandant);
        }

        /// <summary>
        /// enthält eine Liste aller bisher abgebildeter Berechnungen mit dem StandDatum
        /// </summary>
        public static List<string> ReadListeBisherigeBerechnungen(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<string> listeOpD = new List<string>();
            // Grouping yields each reporting date once. Because StandDatum is text, "desc" sorts
            // it as a string; newest-first only holds if the stored format sorts like a date.
            string sSqlOpD = "Select StandDatum from [Vermoegensspiegel]" + " group by StandDatum order by StandDatum desc";
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);

            return ReadListeBisherigeBerechnungen(sSqlOpD, LSQLServer, cmd, LMandant);
        }


        /// <summary>
        /// Substring search on account type across all reporting dates; for example "Bank" matches
        /// "Bankkonten" and "Sonstige Bank". Wildcard characters inside LStr_Kontenart are not
        /// escaped and still act as patterns.
        /// </summary>
        public static List<FIMANVermoegensspiegel> ReadListe(SQLDatenbank LSQLServer, string LStr_Kontenart, FIMANMandant LMandant)
        {
            List<FIMANVermoegensspiegel> listeOpD = new List<FIMANVermoegensspiegel>();
            string sSqlOpD = "Select * from [Vermoegensspiegel] where Kontenart LIKE @Kontenart " + " order by Kontenart ASC";
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@Kontenart", System.Data.DbType.String, LSQLServer, "%" + LStr_Kontenart + "%"));

            return ReadListe(sSqlOpD, LSQLServer, cmd, LMandant);
        }

        /// <summary>
        /// Shared runner for the date list; the command text is set here, so the callers only need
        /// to supply the parameters.
        /// </summary>
        private static List<string> ReadListeBisherigeBerechnungen(string LStrSQL, SQLDatenbank LSQLServer, DbCommand cmd, FIMANMandant LMandant)
        {
            List<string> listeOpD = new List<string>();

            DbConnection conn = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = conn;
            bool con_is_open = false;

            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                con_is_open = FIMANDatenbank.conOpen(conn);
                listeOpD = AuslesenBisherigeBerechnungen(cmd);
            }
            catch (Exception ex)
            {
                // Failures are written both to the logging table and to the error log before being
                // rethrown.
                FIMANLogging.Add("FIMANVermoegensspiegel:ReadListeBisherigeBerechnungen", ex.Message, Konstanten.FassadeVersion(), LSQLServer, LMandant);
                FIMANLogging.WriteErrorLog("ERROR", "FIMANVermoegensspiegel_ReadListeBisherigeBerechnungen", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(con_is_open, conn);
            }

            return listeOpD;
        }


        /// <summary>
        /// Shared runner for the row queries; the caller builds the parameters on cmd and this
        /// method attaches the connection and the SQL.
        /// </summary>
        private static List<FIMANVermoegensspiegel> ReadListe(string LStrSQL, SQLDatenbank LSQLServer, DbCommand cmd, FIMANMandant LMandant)
        {
            List<FIMANVermoegensspiegel> listeOpD = new List<FIMANVermoegensspiegel>();

            DbConnection conn = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = conn;
            bool con_is_open = false;

            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                con_is_open = FIMANDatenbank.conOpen(conn);
                listeOpD = Auslesen(cmd);
            }
            catch (Exception ex)
            {
                FIMANLogging.Add("FIMANOpD:readListe", ex.Message, Konstanten.FassadeVersion(), LSQLServer, LMandant);
                FIMANLogging.WriteErrorLog("ERROR", "FIMANVermoegensspiegel_readListe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(con_is_open, conn);
            }

            return listeOpD;
        }


        private static List<string> AuslesenBisherigeBerechnungen(DbCommand cmd)
        {
            List<string> listeOpD = new List<string>();
            try
            {
                using (DbDataReader myDataReader = cmd.ExecuteReader())
                while (myDataReader.Read())
                {
                    FIMANVermoegensspiegel OpD = new FIMANVermoegensspiegel();
                    // The member method either returns true or throws, so every row read
                    // contributes its date.
                    if (OpD.AuslesenBisherigeBerechnungen(false, myDataReader))
                    {
                        listeOpD.Add(OpD.StandDatum);
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANVermoegensspiegel_auslesen", ex);
                throw;
            }
            return listeOpD;
        }

        private static List<FIMANVermoegensspiegel> Auslesen(DbCommand cmd)
        {
            List<FIMANVermoegensspiegel> listeOpD = new List<FIMANVermoegensspiegel>();
            try
            {
                using (DbDataReader myDataReader = cmd.ExecuteReader())
                while (myDataReader.Read())
                {
                    FIMANVermoegensspiegel OpD = new FIMANVermoegensspiegel();
                    if (OpD.Auslesen(false, myDataReader))
                    {
                        // As with the transfers, rows whose Nr is zero or less are skipped.
                        if (OpD.Nr > 0)
                        {
                            listeOpD.Add(OpD);
                        }
                    }

                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANVermoegensspiegel_auslesen", ex);
                throw;
            }
            return listeOpD;
        }

        /// <summary>
        /// The incoming flag value is ignored and overwritten; the method returns true or rethrows.
        /// </summary>
        private bool AuslesenBisherigeBerechnungen(bool booRueckmeldung, DbDataReader myDataReader)
        {
            try
            {
                StandDatum = FIMANDatenbank.StringMyDataReader(myDataReader, "StandDatum");
                booRueckmeldung = true;
            }
            catch (Exception ex)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANVermoegensspiegel_AuslesenBisherigeBerechnungen", ex);
                throw;
            }
            return booRueckmeldung;
        }


        /// <summary>
        /// Fills all properties from the current reader row; on a failure the object may be partly
        /// filled before the exception is rethrown.
        /// </summary>
        private bool Auslesen(bool booRueckmeldung, DbDataReader myDataReader)
        {
            try
            {
                Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "Nr");
                Art = FIMANDatenbank.IntMyDataReader(myDataReader, "Art");
                ZeileBilanzgliederung = FIMANDatenbank.IntMyDataReader(myDataReader, "ZeileBilanzgliederung");
                Kontenart = FIMANDatenbank.StringMyDataReader(myDataReader, "Kontenart");
                Konto = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto");
                Bezeichnung = FIMANDatenbank.StringMyDataReader(myDataReader, "Bezeichnung");
                Bemerkung = FIMANDatenbank.StringMyDataReader(myDataReader, "Bemerkung");
                StandDatum = FIMANDatenbank.StringMyDataReader(myDataReader, "StandDatum");
                SummeSoll = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SummeSoll");
                SummeHaben = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SummeHaben");
                SaldoSoll = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SaldoSoll");
                SaldoHaben = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SaldoHaben");
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                Konto_Anzahl = FIMANDatenbank.IntMyDataReader(myDataReader, "Konto_Anzahl");
                booRueckmeldung = true;
            }
            catch (Exception ex)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANOpD_auslesen", ex);
                throw;
            }
            return booRueckmeldung;
        }

        /// <summary>
        /// Cuts the stored text fields to their column widths, e.g. Konto to 15 characters and
        /// Kontenart to 50, so the insert does not fail on overlong values. Waehrung goes through a
        /// separate helper.
        /// </summary>
        private void Pruefen(SQLDatenbank lSQLServer)
        {
            Kontenart = Help.LaengePruefung(Kontenart, 50);
            Konto = Help.LaengePruefung(Konto, 15);
            Bezeichnung = Help.LaengePruefung(Bezeichnung, 250);
            Bemerkung = Help.LaengePruefung(Bemerkung, 250);
            StandDatum = Help.LaengePruefung(StandDatum, 50);
            Waehrung = Helper.LaengePruefungWaehrung(Waehrung);
        }


    }
}
