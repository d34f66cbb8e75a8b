/*
 * Reads and writes rows of the Kredit table through FIMANKredit objects. Add inserts a row, Change
 * updates the row whose NR matches, delete removes it inside a transaction, read loads one row by
 * NR into the current object, and the static readListe returns all rows in BANK order. Before Add
 * or Change write anything, Pruefen shortens the string fields and normalises the currency. The
 * four amount fields are multiplied by a currency factor on write, and auslesen divides that
 * factor out again; auslesen is the one place that maps result columns to properties. Each
 * database method takes its connection, command and parameters from FIMANDatenbank, sets the
 * client's timeout from FIMANMandant, closes the connection through conClose in finally, and logs
 * and rethrows any exception.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using FIMANHelper;
namespace FIMAN
{
    /// <summary>
    /// Each instance holds one loan row. Add, Change and Pruefen change its fields in place, and
    /// read and auslesen overwrite them from the database.
    /// </summary>
    public class FIMANKredit
    {
        #region Propetys
        /// <summary>
        /// NR is the row key for Change and delete, and auslesen fills it from the NR column.
        /// Change writes nothing while NR is 0 or below, and Add neither writes nor updates it.
        /// </summary>
        public int NR { get; set; }
        public string BANK { get; set; }
        public string VERTRAGSART { get; set; }
        public string Vertragsinformationen { get; set; }
        public string Konto { get; set; }
        public string VertragsNR { get; set; }
        public double BETRAG { get; set; }
        public double JA_BEITRAG { get; set; }
        public int RATE_ART { get; set; }
        public DateTime VON { get; set; }
        public DateTime BIS { get; set; }
        /// <summary>
        /// Unlike the four scaled amounts, ZAHL is stored and read unchanged, and so are
        /// NOMINAL_ZINS and EFFEKTIV_ZINS.
        /// </summary>
        public double ZAHL { get; set; }
        public int index1 { get; set; }
        public int index2 { get; set; }
        public int INDEX3 { get; set; }
        public double KREDITSUMME { get; set; }
        public double NOMINAL_ZINS { get; set; }
        public double EFFEKTIV_ZINS { get; set; }
        public double ANFANGS_TILGUNG { get; set; }
        /// <summary>
        /// The currency code selects the factor that scales BETRAG, JA_BEITRAG, KREDITSUMME and
        /// ANFANGS_TILGUNG, so it must be set before those amounts are converted in either
        /// direction.
        /// </summary>
        public string Waehrung { get; set; }

        /// <summary>
        /// Schluesselwert zur Identifikation von Adresseinträgen.
        /// Beinhaltet die ID in der Adresstabelle aus dem Programmteil Adressen / ZAHLUNGSSALDO
        /// Wird bei der Gegenrechung der Finanzgeschäfte hinugefügt.
        /// </summary>
        public int Adresse_Schluessel { get; set; }
        #endregion

        #region Klassenobjekt ändern

        /// <summary>
        /// Updates every column of the row with this object's NR. The result is true once
        /// ExecuteNonQuery returns without an exception; the number of affected rows is not
        /// checked, so an NR that matches no row still yields true. It is false only when NR is 0
        /// or below.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            //Momentanea = Neu Eintrag zufügen/überschreiben
            string SQLString = "";
            // Pruefen runs before the NR check, so the string fields and Waehrung are shortened or
            // normalised even when no update follows.
            Pruefen(LSQLServer);
            bool BIstSQL = false;
            // When NR is 0 or below no connection is opened and BIstSQL stays false.
            if (NR > 0)
            {
                SQLString = "";
                // Only the column names come from fixed text. Every value reaches the statement as
                // a parameter, and NR appears only in the WHERE clause.
                SQLString += " Update [Kredit] set ";
                SQLString += "BANK                       = @BANK,";
                SQLString += "VERTRAGSART                = @VERTRAGSART,";
                SQLString += "Konto                      = @Konto,";
                SQLString += "VertragsNR                 = @VertragsNR,";
                SQLString += "Vertragsinformationen      = @Vertragsinformationen,";
                SQLString += "BETRAG                     = @BETRAG,";
                SQLString += "Waehrung                   = @Waehrung,";
                SQLString += "JA_BEITRAG                 = @JA_BEITRAG,";
                SQLString += "RATE_ART                   = @RATE_ART,";
                SQLString += "VON                        = @VON,";
                SQLString += "BIS                        = @BIS,";
                SQLString += "ZAHL                       = @ZAHL,";
                SQLString += "index1                     = @index1,";
                SQLString += "index2                     = @index2,";
                SQLString += "INDEX3                     = @INDEX3,";
                SQLString += "KREDITSUMME                = @KREDITSUMME,";
                SQLString += "NOMINAL_ZINS               = @NOMINAL_ZINS,";
                SQLString += "EFFEKTIV_ZINS              = @EFFEKTIV_ZINS,";
                SQLString += "ANFANGS_TILGUNG            = @ANFANGS_TILGUNG ";
                SQLString += "WHERE NR                   = @NR ";

                // The using block disposes the connection after the finally block has passed it to
                // conClose.
                using (DbConnection myCon = FIMANDatenbank.GetConnection(LSQLServer))
                {
                    DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);
                    myCommand.CommandText = SQLString;
                    myCommand.Connection = myCon;
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter("@BANK", System.Data.DbType.String, LSQLServer, BANK));
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter("@VERTRAGSART", System.Data.DbType.String, LSQLServer, VERTRAGSART));
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto", System.Data.DbType.String, LSQLServer, Konto));
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter("@VertragsNR", System.Data.DbType.String, LSQLServer, VertragsNR));
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Vertragsinformationen", System.Data.DbType.String, LSQLServer, Vertragsinformationen));
                    // BETRAG, JA_BEITRAG, KREDITSUMME and ANFANGS_TILGUNG are multiplied by the
                    // currency factor that auslesen divides out, so a loan read and saved again
                    // keeps its amounts.
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter("@BETRAG", System.Data.DbType.Double, LSQLServer, BETRAG * Helper.WaehrungsFaktor(Waehrung)));
                    // The currency code is stored as Pruefen left it, which is also the code that
                    // picked the factor for the amounts around it.
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String, LSQLServer, Waehrung));
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter("@JA_BEITRAG", System.Data.DbType.Double, LSQLServer, JA_BEITRAG * Helper.WaehrungsFaktor(Waehrung)));
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter("@RATE_ART", System.Data.DbType.Int32, LSQLServer, RATE_ART));
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter("@VON", System.Data.DbType.DateTime, LSQLServer, VON));
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter("@BIS", System.Data.DbType.DateTime, LSQLServer, BIS));
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter("@ZAHL", System.Data.DbType.Double, LSQLServer, ZAHL));
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter("@index1", System.Data.DbType.Int32, LSQLServer, index1));
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter("@index2", System.Data.DbType.Int32, LSQLServer, index2));
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter("@INDEX3", System.Data.DbType.Int32, LSQLServer, INDEX3));
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter("@KREDITSUMME", System.Data.DbType.Double, LSQLServer, KREDITSUMME * Helper.WaehrungsFaktor(Waehrung)));
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter("@NOMINAL_ZINS", System.Data.DbType.Double, LSQLServer, NOMINAL_ZINS));
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter("@EFFEKTIV_ZINS", System.Data.DbType.Double, LSQLServer, EFFEKTIV_ZINS));
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter("@ANFANGS_TILGUNG", System.Data.DbType.Double, LSQLServer, ANFANGS_TILGUNG * Helper.WaehrungsFaktor(Waehrung)));
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, NR));

                    Boolean IsOpen = false;
                    try
                    {
                        // The timeout is set on the command before the connection is opened, so it
                        // applies to the ExecuteNonQuery below.
                        FIMANDatenbank.GetTimeout(myCommand, LMandant);
                        // If conOpen throws, IsOpen stays false, and that value is what conClose
                        // receives in finally.
                        IsOpen = FIMANDatenbank.conOpen(myCon);
                        myCommand.ExecuteNonQuery();
                        // This line is reached only after ExecuteNonQuery returns, whether or not
                        // a row matched.
                        BIstSQL = true;

                    }
                    catch (Exception e)
                    {
                        BIstSQL = false;
                        FIMANLogging.WriteErrorLog("ERROR", "FIMANKredit_delete", e);
                        // The exception is rethrown after logging, so callers see the exception
                        // and never a false result for a failed update.
                        throw;
                    }
                    finally
                    {
                        FIMANDatenbank.conClose(IsOpen, myCon);
                    }

                }
            }

            return BIstSQL;
        }
        #endregion

        #region Klassenobjekt zufügen
        /// <summary>
        /// Inserts a new row with every column except NR. The object's NR is not set from the
        /// database, so calling Change on the same object afterwards only writes if NR was already
        /// above 0. The result is true once ExecuteNonQuery returns; failures are logged and
        /// rethrown.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            //Momentanea = Neu Eintrag zufügen/überschreiben
            string SQLString = "";
            // Pruefen must run before the parameters are built, because the parameters read the
            // shortened field values.
            Pruefen(LSQLServer);

            bool BIstSQL = false;


            SQLString = "";

            // The 19 names in the column list and the 19 placeholders in the Values list pair up
            // by position, so a column added to one list must go into the other at the same place.
            SQLString += " INSERT INTO [Kredit] (";
            SQLString += "BANK                       ,";
            SQLString += "VERTRAGSART                ,";
            SQLString += "Konto                      ,";
            SQLString += "VertragsNR                 ,";
            SQLString += "Vertragsinformationen      ,";
            SQLString += "BETRAG                     ,";
            SQLString += "Waehrung                   ,";
            SQLString += "JA_BEITRAG                 ,";
            SQLString += "RATE_ART                   ,";
            SQLString += "VON                        ,";
            SQLString += "BIS                        ,";
            SQLString += "ZAHL                       ,";
            SQLString += "index1                     ,";
            SQLString += "index2                     ,";
            SQLString += "INDEX3                     ,";
            SQLString += "KREDITSUMME                ,";
            SQLString += "NOMINAL_ZINS               ,";
            SQLString += "EFFEKTIV_ZINS              ,";
            SQLString += "ANFANGS_TILGUNG            )";
            SQLString += "Values (@Bank";
            SQLString += ",@VERTRAGSART";
            SQLString += ",@Konto";
            SQLString += ",@VertragsNR   ";
            SQLString += ",@Vertragsinformationen";
            SQLString += ",@BETRAG       ";
            SQLString += ",@Waehrung     ";
            SQLString += ",@JA_BEITRAG   ";
            SQLString += ",@RATE_ART     ";
            SQLString += ",@VON          ";
            SQLString += ",@BIS          ";
            SQLString += ",@ZAHL         ";
            SQLString += ",@index1       ";
            SQLString += ",@index2       ";
            SQLString += ",@INDEX3       ";
            SQLString += ",@KREDITSUMME  ";
            SQLString += ",@NOMINAL_ZINS ";
            SQLString += ",@EFFEKTIV_ZINS";
            SQLString += ",@ANFANGS_TILGUNG)";

            using (DbConnection myCon = FIMANDatenbank.GetConnection(LSQLServer))
            {
                DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);
                myCommand.CommandText = SQLString;
                myCommand.Connection = myCon;
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@BANK", System.Data.DbType.String, LSQLServer, BANK));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@VERTRAGSART", System.Data.DbType.String, LSQLServer, VERTRAGSART));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto", System.Data.DbType.String, LSQLServer, Konto));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@VertragsNR", System.Data.DbType.String, LSQLServer, VertragsNR));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Vertragsinformationen", System.Data.DbType.String, LSQLServer, Vertragsinformationen));
                // The amount is scaled in the same way as in Change. With a factor f, an in-memory
                // BETRAG of 100 is stored as 100 * f, and auslesen turns it back into 100.
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@BETRAG", System.Data.DbType.Double, LSQLServer, BETRAG * Helper.WaehrungsFaktor(Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String, LSQLServer, Waehrung));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@JA_BEITRAG", System.Data.DbType.Double, LSQLServer, JA_BEITRAG * Helper.WaehrungsFaktor(Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@RATE_ART", System.Data.DbType.Int32, LSQLServer, RATE_ART));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@VON", System.Data.DbType.DateTime, LSQLServer, VON));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@BIS", System.Data.DbType.DateTime, LSQLServer, BIS));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@ZAHL", System.Data.DbType.Double, LSQLServer, ZAHL));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@index1", System.Data.DbType.Int32, LSQLServer, index1));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@index2", System.Data.DbType.Int32, LSQLServer, index2));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@INDEX3", System.Data.DbType.Int32, LSQLServer, INDEX3));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@KREDITSUMME", System.Data.DbType.Double, LSQLServer, KREDITSUMME * Helper.WaehrungsFaktor(Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@NOMINAL_ZINS", System.Data.DbType.Double, LSQLServer, NOMINAL_ZINS));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@EFFEKTIV_ZINS", System.Data.DbType.Double, LSQLServer, EFFEKTIV_ZINS));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@ANFANGS_TILGUNG", System.Data.DbType.Double, LSQLServer, ANFANGS_TILGUNG * Helper.WaehrungsFaktor(Waehrung)));

                Boolean IsOpen = false;
                try
                {
                    FIMANDatenbank.GetTimeout(myCommand, LMandant);
                    IsOpen = FIMANDatenbank.conOpen(myCon);
                    // On success exactly one insert has run; the row count is not read.
                    myCommand.ExecuteNonQuery();
                    BIstSQL = true;

                }
                catch (Exception e)
                {
                    BIstSQL = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANKredit_delete", e);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(IsOpen, myCon);
                }
            }
            // The result is true after a successful insert. A failure never reaches this line
            // because it is rethrown.
            return BIstSQL;
        }
        #endregion

        #region Klassenobjekt auslesen
        /// <summary>
        /// Lesen per ID
        /// </summary>
        public bool read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Stays false when no row has NR equal to SuchID, and in that case this object's
            // fields keep their earlier values.
            bool Resultstask = false;
            string Befehl = "";
            // Should more than one row match, each one overwrites the properties in turn, and the
            // last one in Bank order is what remains.
            Befehl = "Select * from [Kredit] WHERE NR=@nr order by Bank ASC";
            DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);
            // The connection is not in a using block; only conClose in finally releases it.
            DbConnection myCon = FIMANDatenbank.GetConnection(LSQLServer);
            myCommand.Connection = myCon;
            Boolean IsOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                myCommand.CommandText = Befehl;
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Nr", System.Data.DbType.Int32, LSQLServer, SuchID));
                IsOpen = FIMANDatenbank.conOpen(myCon);
                // The reader is disposed when the using block ends, before finally hands the
                // connection to conClose.
                using (DbDataReader myDataReader = myCommand.ExecuteReader())
                {
                    while (myDataReader.Read())
                    {
                        // auslesen writes into this instance, including NR, so after a hit the
                        // object can be passed straight to Change or delete.
                        Resultstask = auslesen(myDataReader);
                    }
                }
            }
            catch (Exception e)
            {
                Resultstask = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKredit_readListe", e);
                // Rethrowing means a database error is never reported as a false result.
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(IsOpen, myCon);
            }


            return Resultstask;

        }

        /// <summary>
        /// Aktuallen Eintrag löschen
        /// </summary>
        public bool delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Deletes the row whose NR equals this object's NR and leaves the object's properties
            // as they were. The result is true after the commit, even if no row matched.
            bool Resultstask = false;
            DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);
            DbConnection myCon = FIMANDatenbank.GetConnection(LSQLServer);
            myCommand.Connection = myCon;
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, NR));
            DbTransaction SqlTransaction = null;
            Boolean IsOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                IsOpen = FIMANDatenbank.conOpen(myCon);
                // BeginTransaction needs an open connection, and the command must be tied to that
                // transaction before it runs.
                SqlTransaction = myCon.BeginTransaction();
                myCommand.Transaction = SqlTransaction;
                myCommand.CommandText = "Delete from [Kredit] WHERE NR= @NR";
                myCommand.ExecuteNonQuery();
                // The delete is committed before Resultstask becomes true, so true means the
                // commit has gone through.
                SqlTransaction.Commit();
                Resultstask = true;
            }
            catch (Exception e)
            {
                // If opening or BeginTransaction fails, SqlTransaction is still null and there is
                // nothing to roll back.
                if (SqlTransaction != null)
                {
                    // The rollback happens before logging and rethrowing, so a failed delete
                    // leaves nothing pending on the connection when conClose runs.
                    SqlTransaction.Rollback();
                }
                Resultstask = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKredit_readListe", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(IsOpen, myCon);
            }
            return Resultstask;
        }

        /// <summary>
        /// Copies the reader's current row into this object. The caller must already have advanced
        /// the reader with Read(). Every column named here must exist in the result set, which the
        /// Select * queries in this class provide. Errors are logged and rethrown, so in practice
        /// it returns true or throws.
        /// </summary>
        private bool auslesen(DbDataReader myDataReader)
        {
            bool Resultstask = false;
            try
            {
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                BANK = FIMANDatenbank.StringMyDataReader(myDataReader, "BANK");
                // Waehrung is read before the amount columns because their divisor depends on it.
                // If it were read later, the amounts would be divided by the factor for the
                // previous currency held by the object.
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                VERTRAGSART = FIMANDatenbank.StringMyDataReader(myDataReader, "VERTRAGSART");
                Konto = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto");
                VertragsNR = FIMANDatenbank.StringMyDataReader(myDataReader, "VertragsNR");
                Vertragsinformationen = FIMANDatenbank.StringMyDataReader(myDataReader, "Vertragsinformationen");
                // This is the inverse of the multiplication in Add and Change. A stored value of
                // 100 * f with factor f becomes 100 again.
                BETRAG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BETRAG") / Helper.WaehrungsFaktor(Waehrung);
                JA_BEITRAG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "JA_BEITRAG") / Helper.WaehrungsFaktor(Waehrung);
                RATE_ART = FIMANDatenbank.IntMyDataReader(myDataReader, "RATE_ART");
                VON = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "VON");
                BIS = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "BIS");
                ZAHL = FIMANDatenbank.DoubleMyDataReader(myDataReader, "ZAHL");
                index1 = FIMANDatenbank.IntMyDataReader(myDataReader, "index1");
                index2 = FIMANDatenbank.IntMyDataReader(myDataReader, "index2");
                INDEX3 = FIMANDatenbank.IntMyDataReader(myDataReader, "INDEX3");
                // KREDITSUMME and ANFANGS_TILGUNG are scaled back like BETRAG, while ZAHL and the
                // interest rates are left as stored.
                KREDITSUMME = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KREDITSUMME") / Helper.WaehrungsFaktor(Waehrung);
                NOMINAL_ZINS = FIMANDatenbank.DoubleMyDataReader(myDataReader, "NOMINAL_ZINS");
                EFFEKTIV_ZINS = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EFFEKTIV_ZINS");
                ANFANGS_TILGUNG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "ANFANGS_TILGUNG") / Helper.WaehrungsFaktor(Waehrung);
                Resultstask = true;
            }
            catch (Exception e)
            {
                Resultstask = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKredit_readListe", e);
                throw;
            }

            return Resultstask;
        }
        #endregion

        #region interns
        /// <summary>
        /// Changes the object's fields in place before Add or Change bind them. Four string fields
        /// are cut to 250 characters, Vertragsinformationen uses a limit that depends on the
        /// database, and the currency code goes through Helper.LaengePruefungWaehrung.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            BANK = FIMANDatenbank.LaengenPrüfung(BANK, 250);
            // The limit comes from Konstante for the given database, so the maximum for this field
            // can differ from the fixed 250 used for the others.
            Vertragsinformationen = FIMANDatenbank.LaengenPrüfung(Vertragsinformationen, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
            VERTRAGSART = FIMANDatenbank.LaengenPrüfung(VERTRAGSART, 250);
            Konto = FIMANDatenbank.LaengenPrüfung(Konto, 250);
            VertragsNR = FIMANDatenbank.LaengenPrüfung(VertragsNR, 250);
            Waehrung = Helper.LaengePruefungWaehrung(Waehrung);
        }
        #endregion

        #region Kreditart
        /// <summary>
        /// Returns every Kredit row ordered by BANK, with no filter. An empty table gives an empty
        /// list.
        /// </summary>
        public static List<FIMANKredit> readListe(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string SQLBefehl = "";
            List<FIMANKredit> Liste = new List<FIMANKredit>();

            SQLBefehl = "Select * from [Kredit] order by BANK ASC";
            // The connection created here is handed to the private overload, whose finally block
            // closes it through conClose.
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            // The query has no placeholders, so the parameter list stays empty.
            List<DbParameter> ParameterListe = new List<DbParameter>();
            return readListe(SQLBefehl, con, ParameterListe, LSQLServer, LMandant);

        }


        #endregion

        /// <summary>
        /// Kredit lesen
        /// </summary>
        /// <param name="ParameterListe">Paramater der SQL-Abfrage</param>
        private static List<FIMANKredit> readListe(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Runs LStrSQL on the given connection and turns each result row into a new
            // FIMANKredit through auslesen. Because auslesen rethrows, one bad row ends the whole
            // read with an exception instead of being skipped.
            List<FIMANKredit> Liste = new List<FIMANKredit>();
            DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);
            myCommand.Connection = con;

            Boolean IsOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                myCommand.CommandText = LStrSQL;

                DbDataReader myDataReader;

                // Each caller parameter is rebuilt from its name, DbType and value, so the
                // caller's DbParameter objects are never added to this command's collection.
                foreach (DbParameter P1 in ParameterListe)
                {
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter(P1.ParameterName, P1.DbType, LSQLServer, P1.Value));
                }

                IsOpen = FIMANDatenbank.conOpen(con);
                // The reader is read to the end. The connection is then released in finally.
                myDataReader = myCommand.ExecuteReader();

                while (myDataReader.Read())
                {
                    FIMANKredit KreditReader = new FIMANKredit();
                    bool lokSatzda = KreditReader.auslesen(myDataReader);

                    // A row is added only when auslesen reports success. Since auslesen returns
                    // true or throws, every row that is read ends up in the list.
                    if (lokSatzda)
                    { Liste.Add(KreditReader); }
                }
            }
            catch (Exception e)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANKredit_delete", e);
                throw;
            }
            finally
            {
                // The connection passed in is closed here, so it serves one call only.
                FIMANDatenbank.conClose(IsOpen, con);
            }

            // The list keeps the order in which the query returned the rows, which is BANK
            // ascending for the public overload.
            return Liste;

        }



    }
}
