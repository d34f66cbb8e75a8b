/*
 * Maps rows of the Zeitschrift table to objects of this class and back. Add inserts a row, Change
 * updates the row matching NR, Delete removes it inside a transaction, Read loads one row into the
 * current instance, and the static ReadListe builds a list of every row ordered by NAME. Add and
 * Change first call Pruefen, which runs the text fields through length helpers and writes the
 * results back into the object itself. Reading always goes through Auslesen, and the two amounts
 * are scaled by the factor for Waehrung: multiplied on write and divided on read. Each method that
 * runs SQL applies the Mandant's timeout, opens through conOpen, passes the returned flag to
 * conClose in a finally block, and logs any exception under its own tag before rethrowing it.
 */
using ObteNix;
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Linq;
using System.Windows.Forms;

namespace FIMAN
{
    /// <summary>
    /// Zeitschriften
    /// </summary>
    public class FIMANZeitschrift
    {
        /// <summary>
        /// 1. Schlüssel
        /// </summary>
        public int NR { get; set; }
        /// <summary>
        /// Bezeichnung der Zeitschrift
        /// </summary>
        public string NAME { get; set; }
        /// <summary>
        /// Verlag
        /// </summary>
        public string VERLAG { get; set; }
        /// <summary>
        /// Jahresbeitrag
        /// </summary>
        public double BETRAG { get; set; }
        /// <summary>
        /// Kreditor -oder Debitorenkonto
        /// </summary>
        public string KD { get; set; }
        /// <summary>
        /// Abo-Nr.
        /// </summary>
        public string Nummer { get; set; }
        /// <summary>
        /// startdatum
        /// </summary>
        public DateTime VON { get; set; }
        /// <summary>
        /// Enddatum
        /// </summary>
        public DateTime BIS { get; set; }
        /// <summary>
        /// 1 = letzer Eintrag
        /// </summary>
        public int INDEX1 { get; set; }
        /// <summary>
        /// optional
        /// </summary>
        public string BEMERKUNG { get; set; }
        /// <summary>
        /// 1 =monatlich 3=quartalsweise 6=Halbjahresrythmus 12=jährlich
        /// </summary>
        public int RATE_ART { get; set; }
        /// <summary>
        /// Jahresbeitrag optional zur Berechnung von Aufwand-Erträgen
        /// </summary>
        public double JA_BEITRAG { get; set; }
        /// <summary>
        /// FK von Waehrung.WAEHRUNG
        /// </summary>
        public string Waehrung { get; set; }
        /// <summary>
        /// FK von Diverse_Konten.Konto
        /// </summary>
        public string Konto { get; set; }
        /// <summary>
        /// FK von Adresse.Schluessel
        /// </summary>
        public int Adresse_Schluessel { get; set; }

        /// <summary>
        /// Updates every mapped column except NR in the row whose NR matches this object. With NR
        /// zero or negative it returns false and does not touch the database. Otherwise it returns
        /// true once ExecuteNonQuery completes, even when no row has that NR, because the
        /// affected-row count in LIntResult is never checked. A failure is never reported as false:
        /// the exception is logged under FIMANZeitschrift_Change and rethrown to the caller.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStrSQL = "";
            bool LBoResult = false;
            // Pruefen runs before the NR test, so even a call that updates nothing leaves the text
            // fields, Waehrung and Konto replaced by the helpers' results.
            Pruefen(LSQLServer);
            if (NR > 0)
            {
                LStrSQL = "";
                LStrSQL = LStrSQL + " Update [Zeitschrift] set ";
                LStrSQL = LStrSQL + "NAME              = @NAME,";
                LStrSQL = LStrSQL + "VERLAG            = @VERLAG ,";
                LStrSQL = LStrSQL + "BETRAG            = @BETRAG ,";
                LStrSQL = LStrSQL + "Waehrung          = @Waehrung ,";
                LStrSQL = LStrSQL + "Konto             = @Konto ,";
                LStrSQL = LStrSQL + "KD                = @KD ,";
                LStrSQL = LStrSQL + "Nummer            = @Nummer ,";
                LStrSQL = LStrSQL + "VON               = @VON ,";
                LStrSQL = LStrSQL + "BIS               = @BIS ,";
                LStrSQL = LStrSQL + "INDEX1            = @INDEX1 ,";
                LStrSQL = LStrSQL + "BEMERKUNG         = @BEMERKUNG ,";
                LStrSQL = LStrSQL + "RATE_ART          = @RATE_ART ,";
                LStrSQL = LStrSQL + "JA_BEITRAG        = @JA_BEITRAG ";
                // No comma comes before WHERE, so JA_BEITRAG must stay the last assignment; a
                // column added after it needs a trailing comma on the JA_BEITRAG line.
                LStrSQL = LStrSQL + "WHERE NR          = @NR ";


                // The connection is disposed when the using block ends, after the finally block
                // has already passed it to conClose.
                using (DbConnection LConnection = FIMANDatenbank.GetConnection(LSQLServer))
                {
                    DbCommand cmD = FIMANDatenbank.Command(LSQLServer);
                    cmD.CommandText = LStrSQL;
                    cmD.Connection = LConnection;
                    // Each placeholder in LStrSQL needs a parameter of the same name, and every
                    // value is bound as a parameter rather than spliced into the SQL text.
                    cmD.Parameters.Add(FIMANDatenbank.Parameter("@NAME", DbType.String, LSQLServer, NAME));
                    cmD.Parameters.Add(FIMANDatenbank.Parameter("@VERLAG", DbType.String, LSQLServer, VERLAG));
                    // BETRAG and JA_BEITRAG are multiplied by the currency factor that Auslesen
                    // divides out on reading, so a record read and saved again keeps its amounts.
                    cmD.Parameters.Add(FIMANDatenbank.Parameter("@BETRAG", DbType.Double, LSQLServer, BETRAG * Helper.WaehrungsFaktor(Waehrung)));
                    cmD.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                    cmD.Parameters.Add(FIMANDatenbank.Parameter("@Konto", DbType.String, LSQLServer, Konto));
                    cmD.Parameters.Add(FIMANDatenbank.Parameter("@KD", DbType.String, LSQLServer, KD));
                    cmD.Parameters.Add(FIMANDatenbank.Parameter("@Nummer", DbType.String, LSQLServer, Nummer));
                    cmD.Parameters.Add(FIMANDatenbank.Parameter("@VON", DbType.DateTime, LSQLServer, VON));
                    cmD.Parameters.Add(FIMANDatenbank.Parameter("@BIS", DbType.DateTime, LSQLServer, BIS));
                    cmD.Parameters.Add(FIMANDatenbank.Parameter("@INDEX1", DbType.Int32, LSQLServer, INDEX1));
                    cmD.Parameters.Add(FIMANDatenbank.Parameter("@BEMERKUNG", DbType.String, LSQLServer, BEMERKUNG));
                    cmD.Parameters.Add(FIMANDatenbank.Parameter("@RATE_ART", DbType.Int32, LSQLServer, RATE_ART));
                    cmD.Parameters.Add(FIMANDatenbank.Parameter("@JA_BEITRAG", DbType.Double, LSQLServer, JA_BEITRAG * Helper.WaehrungsFaktor(Waehrung)));
                    cmD.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));
                    // Holds whatever conOpen returns and is handed to conClose in finally, so the
                    // closing step sees the same flag whether the update succeeds or throws.
                    bool LBoConClosed = false;
                    try
                    {
                        // The timeout is set on the command before the connection opens and before
                        // ExecuteNonQuery, so it applies to this statement.
                        FIMANDatenbank.GetTimeout(cmD, LMandant);
                        LBoConClosed = FIMANDatenbank.conOpen(LConnection);
                        int LIntResult = cmD.ExecuteNonQuery();
                        LBoResult = true;
                    }
                    catch (Exception ex)
                    {
                        LBoResult = false;
                        FIMANLogging.WriteErrorLog("ERROR", "FIMANZeitschrift_Change", ex);
                        throw;
                    }
                    finally
                    {
                        FIMANDatenbank.conClose(LBoConClosed, LConnection);
                    }
                }
            }
            return LBoResult;
        }

        /// <summary>
        /// Inserts a new row from the current property values and returns true once ExecuteNonQuery
        /// completes. NR is not in the column list, so this object's NR is neither sent nor set
        /// afterwards by this method. Errors are logged under FIMANZeitschrift_Add and rethrown.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStrSQL = "";
            bool LBoResult = false;
            Pruefen(LSQLServer);

            LStrSQL = "";
            LStrSQL = LStrSQL + " INSERT INTO [Zeitschrift] (";
            LStrSQL = LStrSQL + "NAME,";
            LStrSQL = LStrSQL + "VERLAG,";
            LStrSQL = LStrSQL + "BETRAG,";
            LStrSQL = LStrSQL + "Waehrung,";
            LStrSQL = LStrSQL + "Konto,";
            LStrSQL = LStrSQL + "KD ,";
            LStrSQL = LStrSQL + "Nummer,";
            LStrSQL = LStrSQL + "VON ,";
            LStrSQL = LStrSQL + "BIS,";
            LStrSQL = LStrSQL + "INDEX1,";
            LStrSQL = LStrSQL + "BEMERKUNG,";
            LStrSQL = LStrSQL + "RATE_ART,";
            // The column list and the Values list both hold 13 entries in the same order; adding a
            // column means adding it to both lists and adding its parameter below.
            LStrSQL = LStrSQL + "JA_BEITRAG)";
            LStrSQL = LStrSQL + "Values (@NAME";
            LStrSQL = LStrSQL + ",@VERLAG";
            LStrSQL = LStrSQL + ",@BETRAG";
            LStrSQL = LStrSQL + ",@Waehrung";
            LStrSQL = LStrSQL + ",@Konto";
            LStrSQL = LStrSQL + ",@KD";
            LStrSQL = LStrSQL + ",@Nummer";
            LStrSQL = LStrSQL + ",@VON";
            LStrSQL = LStrSQL + ",@BIS";
            LStrSQL = LStrSQL + ",@INDEX1";
            LStrSQL = LStrSQL + ",@BEMERKUNG";
            LStrSQL = LStrSQL + ",@RATE_ART";
            LStrSQL = LStrSQL + ",@JA_BEITRAG)";

            using (DbConnection LConnection = FIMANDatenbank.GetConnection(LSQLServer))
            {

                DbCommand cmD = FIMANDatenbank.Command(LSQLServer);
                cmD.CommandText = LStrSQL;
                cmD.Connection = LConnection;
                cmD.Parameters.Add(FIMANDatenbank.Parameter("@NAME", DbType.String, LSQLServer, NAME));
                cmD.Parameters.Add(FIMANDatenbank.Parameter("@VERLAG", DbType.String, LSQLServer, VERLAG));
                // Example: if WaehrungsFaktor returned 100 for this currency, a BETRAG of 12.5
                // would be stored as 1250, and Auslesen would divide it back to 12.5.
                cmD.Parameters.Add(FIMANDatenbank.Parameter("@BETRAG", DbType.Double, LSQLServer, BETRAG * Helper.WaehrungsFaktor(Waehrung)));
                cmD.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                cmD.Parameters.Add(FIMANDatenbank.Parameter("@Konto", DbType.String, LSQLServer, Konto));
                cmD.Parameters.Add(FIMANDatenbank.Parameter("@KD", DbType.String, LSQLServer, KD));
                cmD.Parameters.Add(FIMANDatenbank.Parameter("@Nummer", DbType.String, LSQLServer, Nummer));
                cmD.Parameters.Add(FIMANDatenbank.Parameter("@VON", DbType.DateTime, LSQLServer, VON));
                cmD.Parameters.Add(FIMANDatenbank.Parameter("@BIS", DbType.DateTime, LSQLServer, BIS));
                cmD.Parameters.Add(FIMANDatenbank.Parameter("@INDEX1", DbType.Int32, LSQLServer, INDEX1));
                cmD.Parameters.Add(FIMANDatenbank.Parameter("@BEMERKUNG", DbType.String, LSQLServer, BEMERKUNG));
                cmD.Parameters.Add(FIMANDatenbank.Parameter("@RATE_ART", DbType.Int32, LSQLServer, RATE_ART));
                cmD.Parameters.Add(FIMANDatenbank.Parameter("@JA_BEITRAG", DbType.Double, LSQLServer, JA_BEITRAG * Helper.WaehrungsFaktor(Waehrung)));
                bool LBoConClosed = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmD, LMandant);
                    LBoConClosed = FIMANDatenbank.conOpen(LConnection);
                    int LIntResult = cmD.ExecuteNonQuery();
                    LBoResult = true;
                }
                catch (Exception ex)
                {
                    LBoResult = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANZeitschrift_Add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(LBoConClosed, LConnection);
                }
            }
            return LBoResult;
        }

        /// <summary>
        /// Loads the row whose NR equals SuchID into this instance and returns true if a row was
        /// found. If no row matches, it returns false and leaves every property unchanged. If
        /// several rows matched, each would be applied in turn and the last one would win, and the
        /// ORDER BY NAME clause only matters in that case.
        /// </summary>
        public  bool Read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool LBoResult = false;
            string LStrSQL = "";
            LStrSQL = "Select * from [Zeitschrift] WHERE NR=@nr order by NAME ASC";
            DbCommand cmD = FIMANDatenbank.Command(LSQLServer);
            DbConnection conn = FIMANDatenbank.GetConnection(LSQLServer);
            cmD.Connection = conn;
            bool LBoConClosed = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmD, LMandant);
                cmD.CommandText = LStrSQL;
                cmD.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, SuchID));
                LBoConClosed = FIMANDatenbank.conOpen(conn);
                DbDataReader myDataReader = cmD.ExecuteReader();
                while (myDataReader.Read())
                {
                    // Each call overwrites all properties that Auslesen maps, so a hit replaces
                    // the whole previous state of this object.
                    LBoResult = Auslesen(myDataReader);
                }
            }
            catch (Exception ex)
            {
                LBoResult = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANZeitschrift_Read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBoConClosed, conn);
            }
            return LBoResult;
        }

        /// <summary>
        /// Deletes the row matching this object's NR inside a transaction that is committed after
        /// the single statement. Unlike Change, it does not check NR first, so a zero or negative
        /// NR is sent to the database as it is. The object keeps its property values after the
        /// delete.
        /// </summary>
        public bool Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool LBoResult = false;
            DbCommand cmD = FIMANDatenbank.Command(LSQLServer);
            DbConnection conn = FIMANDatenbank.GetConnection(LSQLServer);
            cmD.Connection = conn;
            // The parameter is added before CommandText is set. This order works because
            // parameters belong to the command and not to the text.
            cmD.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));
            System.Data.Common.DbTransaction LTransAction = null;
            bool LBoConClosed = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmD, LMandant);
                LBoConClosed = FIMANDatenbank.conOpen(conn);
                LTransAction = conn.BeginTransaction();
                // The transaction is attached to the command before ExecuteNonQuery, so the delete
                // runs inside it and is made permanent only by the Commit that follows.
                cmD.Transaction = LTransAction;
                cmD.CommandText = "Delete from [Zeitschrift] WHERE NR= @Nr";
                cmD.ExecuteNonQuery();
                LTransAction.Commit();
                LBoResult = true;
            }
            catch (Exception ex)
            {
                // If opening the connection or starting the transaction fails, LTransAction is
                // still null at this point and there is nothing to roll back.
                LTransAction?.Rollback();
                LBoResult = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANZeitschrift_Delete", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBoConClosed, conn);
            }
            return LBoResult;
        }

        /// <summary>
        /// Copies the columns of the reader's current row into this object's properties. It either
        /// returns true or throws: any read error is logged under FIMANZeitschrift_Auslesen and
        /// rethrown, so false never reaches a caller.
        /// </summary>
        private  bool Auslesen(DbDataReader myDataReader)
        {
            bool LBoResult = false;
            try
            {
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                // Waehrung must be read before BETRAG and JA_BEITRAG, because their divisor comes
                // from it; moving this line later would divide by the factor of the previously
                // held currency.
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                Konto = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto");
                NAME = FIMANDatenbank.StringMyDataReader(myDataReader, "NAME");
                VERLAG = FIMANDatenbank.StringMyDataReader(myDataReader, "VERLAG");
                // This division reverses the multiplication in Add and Change; for example, with a
                // factor of 100 a stored value of 1250 comes back as 12.5.
                BETRAG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BETRAG") / Helper.WaehrungsFaktor(Waehrung);
                KD = FIMANDatenbank.StringMyDataReader(myDataReader, "KD");
                Nummer = FIMANDatenbank.StringMyDataReader(myDataReader, "Nummer");
                VON = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "VON");
                BIS = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "BIS");
                INDEX1 = FIMANDatenbank.IntMyDataReader(myDataReader, "INDEX1");
                BEMERKUNG = FIMANDatenbank.StringMyDataReader(myDataReader, "BEMERKUNG");
                RATE_ART = FIMANDatenbank.IntMyDataReader(myDataReader, "RATE_ART");
                JA_BEITRAG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "JA_BEITRAG") / Helper.WaehrungsFaktor(Waehrung);
                LBoResult = true;
            }
            catch (Exception ex)
            {
                LBoResult = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANZeitschrift_Auslesen", ex);
                throw;
            }
            return LBoResult;
        }

        /// <summary>
        /// Passes the five free-text fields through LaengenPrüfung with a limit of 250, Konto
        /// through Help.LaengePruefung with 15, and Waehrung through its own helper. The results
        /// are assigned back to the properties, so callers of Add or Change see the adjusted values
        /// on their object afterwards.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            NAME = FIMANDatenbank.LaengenPrüfung(NAME, 250);
            VERLAG = FIMANDatenbank.LaengenPrüfung(VERLAG, 250);
            KD = FIMANDatenbank.LaengenPrüfung(KD, 250);
            Nummer = FIMANDatenbank.LaengenPrüfung(Nummer, 250);
            BEMERKUNG = FIMANDatenbank.LaengenPrüfung(BEMERKUNG, 250);
            Waehrung = Helper.LaengePruefungWaehrung(Waehrung);
            Konto = Help.LaengePruefung(Konto, 15);
        }

        /// <summary>
        /// Returns every row of the table ordered by NAME, with no filter and an empty parameter
        /// list. The connection is created here and handed to the private overload, which opens and
        /// closes it.
        /// </summary>
        public  static List<FIMANZeitschrift> ReadListe(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANZeitschrift> listeTable = new List<FIMANZeitschrift>();
            string LStrSQL = "Select * from [Zeitschrift] order by NAME ASC";
            System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            List<System.Data.Common.DbParameter> ParameterListe = new List<System.Data.Common.DbParameter>();
            return (ReadListe(LStrSQL, con, ParameterListe, LSQLServer, LMandant));
        }

        /// <summary>
        /// Runs the given SELECT text with the given parameters and builds one new object for each
        /// row read. An empty result gives an empty list. Because Auslesen either returns true or
        /// throws, the if test never skips a row: one failing row aborts the whole read, and the
        /// exception is logged under FIMANZeitschrift_ReadListe and rethrown.
        /// </summary>
        private static List<FIMANZeitschrift> ReadListe(string LStrSQL, System.Data.Common.DbConnection con, List<System.Data.Common.DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANZeitschrift> listeTable = new List<FIMANZeitschrift>();
            System.Data.Common.DbCommand myCommand;
            myCommand = FIMANDatenbank.Command(LSQLServer);
            myCommand.Connection = con;
            bool LBoConClosed = false;
            try
            {
                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                myCommand.CommandText = LStrSQL;
                foreach (System.Data.Common.DbParameter item in ParameterListe)
                {
                    // Each entry is rebuilt through FIMANDatenbank.Parameter from its name, DbType
                    // and value, so the caller's DbParameter objects are not added to this command
                    // themselves.
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter(item.ParameterName, item.DbType, LSQLServer, item.Value));
                }
                LBoConClosed = FIMANDatenbank.conOpen(con);
                System.Data.Common.DbDataReader myDataReader = myCommand.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANZeitschrift TmpEntry = new FIMANZeitschrift();
                    if (TmpEntry.Auslesen(myDataReader) == true)
                    {
                        listeTable.Add(TmpEntry);
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANZeitschrift_ReadListe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBoConClosed, con);
            }
            return listeTable;
        }
    }

}
