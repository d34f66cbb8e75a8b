using HtmlAgilityPack;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using System.Data;
using System.Data.Common;

namespace FIMAN
{
    /// <summary>
    /// One tax-exemption allowance per bank, mapped to the Freistellung table; NR is the key used
    /// by Change, Read and Delete.
    /// </summary>
    public class FIMANFreistellung
    {
        public int NR { set; get; }               //Primary key
        public String BANK { set; get; }          //Bankname
        public string Nummer { set; get; }        //Referenznummer
        public double BETRAG { set; get; }        //Betrag
        public DateTime AENDERUNG { set; get; }   //Änderungsdatum
        public DateTime frist { set; get; }       //Frist
        public string Konto { set; get; }         //Kontonummer
        public int Index1 { set; get; }           //Index
        public string Waehrung { set; get; }      //Waehrung

        /// <summary>
        /// Ändern einen Freistellungseintrag
        /// </summary>
        /// <param name="LSQLServer">Datenbankverb</param>
        /// <param name="LMandant">Mandant</param>
        /// <returns></returns>
        public Boolean Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            String LStrSQL = "";
            Boolean LBoo_erfolgreich = false;
            // Trims the text fields before binding so oversize values cannot overflow the column
            // widths.
            Pruefen(LSQLServer);
            // A record without a positive key is not updated and the method returns false without
            // touching the database.
            if (NR > 0)
            {

                LStrSQL = "";
                LStrSQL += " Update [Freistellung] set ";
                LStrSQL += "BANK                 = @BANK,";
                LStrSQL += "Nummer               = @Nummer ,";
                LStrSQL += "BETRAG               = @BETRAG ,";
                LStrSQL += "Waehrung             = @Waehrung ,";
                LStrSQL += "AENDERUNG            = @AENDERUNG ,";
                LStrSQL += "frist                = @frist ,";
                LStrSQL += "Konto                = @Konto ,";
                LStrSQL += "Index1               = @Index1 ";

                // The same NR identifies the row; the object's other fields overwrite every stored
                // column, including AENDERUNG, which is written as set by the caller.
                LStrSQL += "WHERE NR             = @NR ";

                using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
                {
                    DbCommand dbcomand = FIMANDatenbank.Command(LSQLServer);
                    dbcomand.CommandText = LStrSQL;
                    dbcomand.Connection = con;

                    dbcomand.Parameters.Add(FIMANDatenbank.Parameter("@BANK", DbType.String, LSQLServer, BANK));
                    dbcomand.Parameters.Add(FIMANDatenbank.Parameter("@Nummer", DbType.String, LSQLServer, Nummer));
                    dbcomand.Parameters.Add(FIMANDatenbank.Parameter("@BETRAG", DbType.Double, LSQLServer, BETRAG * Helper.WaehrungsFaktor(Waehrung)));
                    dbcomand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                    dbcomand.Parameters.Add(FIMANDatenbank.Parameter("@AENDERUNG", DbType.DateTime, LSQLServer, AENDERUNG));
                    dbcomand.Parameters.Add(FIMANDatenbank.Parameter("@frist", DbType.DateTime, LSQLServer, frist));
                    dbcomand.Parameters.Add(FIMANDatenbank.Parameter("@Konto", DbType.String, LSQLServer, Konto));
                    dbcomand.Parameters.Add(FIMANDatenbank.Parameter("@Index1", DbType.Int32, LSQLServer, Index1));

                    dbcomand.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));

                    Boolean isopen = false;  
                    try
                    {
                        // The mandant's timeout is applied before opening so it governs this
                        // command.
                        FIMANDatenbank.GetTimeout(dbcomand, LMandant);
                        isopen = FIMANDatenbank.conOpen(con);
                        dbcomand.ExecuteNonQuery();
                        LBoo_erfolgreich = true;
                    }
                    catch (System.Exception ex)
                    {
                        LBoo_erfolgreich = false;
                        FIMANLogging.WriteErrorLog("ERROR", "FIMANFreistellungen_Change", ex);
                        // Errors are logged and rethrown, so callers see an exception rather than
                        // a false result.
                        throw;
                    }
                    finally
                    {
                        // isopen from conOpen tells conClose whether this method opened the
                        // connection and must close it.
                        FIMANDatenbank.conClose(isopen, con);
                    }
                }
            }
            // Only reached after a successful ExecuteNonQuery or when NR is 0 or less; zero
            // affected rows still returns true.
            return (Convert.ToBoolean(LBoo_erfolgreich));
        }

        /// <summary>
        /// Neuen Eintrag in der Datenbank erstellen
        /// </summary>
        /// <param name="LSQLServer">Datenbankverb</param>
        /// <param name="LMandant">Mandant</param>
        /// <returns></returns>
        public Boolean Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // NR is not inserted; the key is left to the database, so this object's NR stays
            // unchanged after Add.
            String cstrSQL = "";
            Boolean LBoo_erfolgreich = false;

            // Length limits are applied to this object's own fields, so the caller sees the
            // trimmed values afterwards.
            Pruefen(LSQLServer);
            cstrSQL = "";
            cstrSQL += " INSERT INTO [Freistellung] (";
            cstrSQL += "BANK,";
            cstrSQL += "Nummer,";
            cstrSQL += "BETRAG,";
            cstrSQL += "Waehrung,";
            cstrSQL += "AENDERUNG,";
            cstrSQL += "frist,";
            cstrSQL += "Konto,";
            cstrSQL += "Index1)";
            cstrSQL += "Values (@BANK";
            cstrSQL += ",@Nummer";
            cstrSQL += ",@BETRAG";
            cstrSQL += ",@Waehrung";
            cstrSQL += ",@AENDERUNG";
            cstrSQL += ",@frist";
            cstrSQL += ",@Konto";
            cstrSQL += ",@Index1)";

            using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
            {
                DbCommand dbcomand = FIMANDatenbank.Command(LSQLServer);
                dbcomand.CommandText = cstrSQL;
                dbcomand.Connection = con;

                dbcomand.Parameters.Add(FIMANDatenbank.Parameter("@BANK", DbType.String, LSQLServer, BANK));
                dbcomand.Parameters.Add(FIMANDatenbank.Parameter("@Nummer", DbType.String, LSQLServer, Nummer));
                dbcomand.Parameters.Add(FIMANDatenbank.Parameter("@BETRAG", DbType.Double, LSQLServer, BETRAG * Helper.WaehrungsFaktor(Waehrung)));
                dbcomand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                dbcomand.Parameters.Add(FIMANDatenbank.Parameter("@AENDERUNG", DbType.DateTime, LSQLServer, AENDERUNG));
                dbcomand.Parameters.Add(FIMANDatenbank.Parameter("@frist", DbType.DateTime, LSQLServer, frist));
                dbcomand.Parameters.Add(FIMANDatenbank.Parameter("@Konto", DbType.String, LSQLServer, Konto));
                dbcomand.Parameters.Add(FIMANDatenbank.Parameter("@Index1", DbType.Int32, LSQLServer, Index1));

                Boolean isopen = false;
                try
                {
                    FIMANDatenbank.GetTimeout(dbcomand, LMandant);
                    isopen = FIMANDatenbank.conOpen(con);
                    dbcomand.ExecuteNonQuery();
                    LBoo_erfolgreich = true;
                }
                catch (System.Exception ex)
                {
                    LBoo_erfolgreich = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANFreistellungen_Add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(isopen, con);
                }
            }
            // True once the insert runs without error; failures throw instead of returning false.
            return (Convert.ToBoolean(LBoo_erfolgreich));
        }

        /// <summary>
        /// Wert eines Eintrags auslesen anhand ID
        /// </summary>
        /// <param name="SuchID">ID</param>
        /// <param name="LSQLServer">Datenbankverb</param>
        /// <param name="LMandant">Mandant</param>
        /// <returns>Returns true if erfolgreich</returns>
        public bool Read(Int32 SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean LBoo_erfolgreich = false;
            String LStrSQL = "";

            // NR selects at most one row, so the ORDER BY has no effect on the result.
            LStrSQL = "Select * from [Freistellung] WHERE NR=@nr order by Bank ASC";
            DbCommand dbcomand = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            dbcomand.Connection = con;
            Boolean isopen = false;
            try
            {
                FIMANDatenbank.GetTimeout(dbcomand, LMandant);
                dbcomand.CommandText = LStrSQL;
                // The name differs in case from @nr in the SQL; providers that match names
                // case-sensitively would fail here.
                dbcomand.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, SuchID));

                // Datereader füllen
                isopen = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = dbcomand.ExecuteReader();
                // If no row matches, Auslesen is never called and the method returns false,
                // leaving the fields unchanged.
                while (myDataReader.Read())
                {
                    LBoo_erfolgreich = this.Auslesen(myDataReader);
                }
            }
            catch (System.Exception ex)
            {
                LBoo_erfolgreich = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFreistellungen_Read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(isopen, con);
            }
            return (LBoo_erfolgreich);
        }

        /// <summary>
        /// Löscht einen Freistellungseintrag
        /// </summary>
        /// <param name="LSQLServer">Datenbankverb</param>
        /// <param name="LMandant">Mandant</param>
        /// <returns></returns>
        public bool Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean LBoo_erfolgreich = false;
            DbCommand dbcomand = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            dbcomand.Connection = con;
            // Deletes by this object's NR; a missing row deletes nothing and still returns true.
            dbcomand.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));

            DbTransaction Transaction = null;

            Boolean isopen = false;
            try
            {
                FIMANDatenbank.GetTimeout(dbcomand, LMandant);
                isopen = FIMANDatenbank.conOpen(con);
                // The transaction wraps a single statement; on failure Rollback undoes it before
                // the exception is rethrown.
                Transaction = con.BeginTransaction();
                dbcomand.Transaction = Transaction;
                dbcomand.CommandText = "Delete from [Freistellung] WHERE NR= @NR";
                dbcomand.ExecuteNonQuery();

                Transaction.Commit();
                LBoo_erfolgreich = true;
            }
            catch (System.Exception ex)
            {
                if (Transaction != null)
                {
                    Transaction.Rollback();
                }
                LBoo_erfolgreich = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFreistellungen_Delete", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(isopen, con);
            }
            return (LBoo_erfolgreich);
        }

        /// <summary>
        /// Freistellungsinfos auslesen
        /// </summary>
        /// <param name="myDataReader"></param>
        /// <returns>Returns true if erfolgreich</returns>
        private Boolean Auslesen(DbDataReader myDataReader)
        {
            Boolean LBoo_erfolgreich = false;
            try
            {
                // Waehrung must be read before BETRAG because the conversion needs it.
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                BANK = FIMANDatenbank.StringMyDataReader(myDataReader, "BANK");
                Nummer = FIMANDatenbank.StringMyDataReader(myDataReader, "Nummer");
                // The stored amount is divided by the currency factor, e.g. 80100 stored with a
                // factor of 100 gives 801.00. Change and Add write BETRAG back multiplied by that
                // factor.
                BETRAG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BETRAG") / Helper.WaehrungsFaktor(Waehrung);
                AENDERUNG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "AENDERUNG");
                frist = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "frist");
                Konto = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto");
                Index1 = FIMANDatenbank.IntMyDataReader(myDataReader, "Index1");

                LBoo_erfolgreich = true;
            }
            catch (System.Exception ex)
            {
                LBoo_erfolgreich = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFreistellungen_Auslesen", ex);
                // Rethrows, so the false result is never returned; callers can rely on true or an
                // exception.
                throw;
            }
            return (Convert.ToBoolean(LBoo_erfolgreich));
        }

        /// <summary>
        /// Beschränkt die Eingabelänge
        /// </summary>
        /// <param name="LSQLServer">Datenbankverb</param>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            // Upper limits in characters: 250 for bank and reference, 15 for the account number;
            // the currency length follows Helper's own rule.
            BANK = FIMANDatenbank.LaengenPrüfung(BANK, 250);
            Nummer = FIMANDatenbank.LaengenPrüfung(Nummer, 250);
            Konto = FIMANDatenbank.LaengenPrüfung(Konto, 15);
            Waehrung = Helper.LaengePruefungWaehrung(Waehrung);
        }

        /// <summary>
        /// Liest die Freistellungsinfos des Mandanten aus
        /// </summary>
        /// <param name="LSQLServer">Datenbankverb</param>
        /// <param name="LMandant">Mandant</param>
        /// <returns></returns>
        public static List<FIMANFreistellung> ReadListe(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Reads every row in the table with no mandant filter; LMandant only supplies the
            // timeout.
            String cstrSQL = "Select * from [Freistellung] order by Bank ASC";

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> ParameterListe = new List<DbParameter>();
            return ReadListe(cstrSQL, con, ParameterListe, LSQLServer, LMandant);
        }

        /// <summary>
        /// Schreibt die Freistellungensinfos in eine Liste
        /// </summary>
        /// <param name="LStrSQL"></param>
        /// <param name="con">Datenbank Connection</param>
        /// <param name="ParameterListe"></param>
        /// <param name="LSQLServer">SQL Server</param>
        /// <param name="LMandant">Mandant</param>
        /// <returns></returns>
        private static List<FIMANFreistellung> ReadListe(String LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANFreistellung> FIMANFreistellungsListe = new List<FIMANFreistellung>();

            DbCommand dbcomand = FIMANDatenbank.Command(LSQLServer);
            dbcomand.Connection = con;
            Boolean isopen = false;
            try
            {
                FIMANDatenbank.GetTimeout(dbcomand, LMandant);
                dbcomand.CommandText = LStrSQL;
                // Copies each parameter into a provider-specific one, so the passed list may come
                // from any DbParameter source.
                foreach (DbParameter dp in ParameterListe)
                {
                    dbcomand.Parameters.Add(FIMANDatenbank.Parameter(dp.ParameterName, dp.DbType, LSQLServer, dp.Value));
                }
                isopen = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = dbcomand.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANFreistellung csales = new FIMANFreistellung();
                    // Auslesen throws instead of returning false, so one bad row aborts the whole
                    // list.
                    if (csales.Auslesen(myDataReader))
                    {
                        FIMANFreistellungsListe.Add(csales);
                    }
                }
            }
            catch (System.Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFreistellungen_Readliste", ex);
                throw;
            }
            finally
            {
                // The connection passed in is closed here when this method opened it.
                FIMANDatenbank.conClose(isopen, con);
            }
            return (FIMANFreistellungsListe);
        }
    }
}
