using System;
using System.Collections.Generic;
using System.Data.Common;

namespace FIMAN
{
    /// <summary>
    /// A completed bank transfer row as read from the transfers table; the list methods only return
    /// rows whose NR is greater than zero.
    /// </summary>
    public class FIMANUeberweisungErledigt
    {
        public long NR { get; set; }
        public string AUFTRAGGEBER_BANK { get; set; }
        public string AUFTRAGGEBER_BLZ { get; set; }
        public string EMPF_NAME { get; set; }
        public string EMPF_KONTO { get; set; }
        public string EMPF_BLZ { get; set; }
        public string EMPF_BANK { get; set; }
        public string AUFTR_BANK { get; set; }
        public string AUFTR_BLZ { get; set; }
        public double DATUM { get; set; }
        public double BETRAG { get; set; }
        public string VERW1 { get; set; }
        public string VERW2 { get; set; }
        public string VERW3 { get; set; }
        public string VERW4 { get; set; }
        public string AG { get; set; }
        public string KONTO { get; set; }
        public string BELEG { get; set; }
        public string SOLL { get; set; }
        public string HABEN { get; set; }
        public int BUCHEN { get; set; }
        public int DTA { get; set; }
        public double Angelegt { get; set; }
        public string Reserve1 { get; set; }
        public string Reserve2 { get; set; }
        public string BEMERKUNG { get; set; }
        public string IBAN { get; set; }
        public string BIC { get; set; }
        public string ZIELLAND { get; set; }
        public int Auslandsueberweisung { get; set; }
        public string AUFTR_IBAN { get; set; }
        public string AUFTR_BIC { get; set; }
        public DateTime TERMIN_DATUM_ENDE { get; set; }
        public string Waehrung { get; set; }
        public int Adresse_Schluessel { get; set; }
        public bool Steuerrelevanz { get; set; }
        public string SteuerrelevanzKategorie { get; set; }


        /// <summary>
        /// Looks up completed transfers paid to one recipient, either by account number plus bank
        /// code or by IBAN; a row matching either way is returned once, sorted by recipient name.
        /// </summary>
        public static List<FIMANUeberweisungErledigt> EinzelListe(SQLDatenbank LSQLServer, string KontoNummer, string BLZ, string IBAN, FIMANMandant LMandant)
        {
            return Liste(LSQLServer, "[ÜBERWEISUNGEN]", KontoNummer, BLZ, IBAN, LMandant);
        }

        private static List<FIMANUeberweisungErledigt> Liste(SQLDatenbank LSQLServer, string LStr_Tabelle,
            string KontoNummer, string BLZ, string IBAN, FIMANMandant LMandant)
        {
            List<FIMANUeberweisungErledigt> listeBuchungssaetze = new List<FIMANUeberweisungErledigt>();
            // The empty-string guards stop blank inputs from matching every row that also has a
            // blank account or IBAN; passing "" for KontoNummer or IBAN turns that half of the
            // filter off. Only the table name is concatenated, so it must never come from user
            // input.
            string sqlstat = "Select * from " + LStr_Tabelle + " where (EMPF_KONTO =@EMPF_KONTO AND EMPF_BLZ=@EMPF_BLZ AND EMPF_KONTO !='') OR (IBAN=@IBAN AND IBAN !='')  order by EMPF_NAME ASC";
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection conn = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = conn;
            // Tracks whether this method opened the connection, so the finally block closes only
            // what was opened here.
            bool con_is_open = false;
            try
            {
                cmd.CommandText = sqlstat;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMPF_KONTO", System.Data.DbType.String, LSQLServer, KontoNummer));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMPF_BLZ", System.Data.DbType.String, LSQLServer, BLZ));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@IBAN", System.Data.DbType.String, LSQLServer, IBAN));
                // The timeout is set before the connection opens and before execution, so it
                // applies to this query.
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                con_is_open = FIMANDatenbank.conOpen(conn);
                listeBuchungssaetze = Auslesen(cmd);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANUeberweisungErledigt_Liste", ex);
                // The error is logged here and then rethrown unchanged, so callers still see the
                // original exception and stack trace.
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(con_is_open, conn);
            }
            return listeBuchungssaetze;

        }

        
        
        /// <summary>
        /// Maps every reader row onto a new object; the caller must have opened the command's
        /// connection beforehand.
        /// </summary>
        private static List<FIMANUeberweisungErledigt> Auslesen(DbCommand cmd)
        {
            List<FIMANUeberweisungErledigt> listeBuchungssaetze = new List<FIMANUeberweisungErledigt>();
            DbDataReader myDataReader = null;
            try
            {
                myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANUeberweisungErledigt buchungssatz = new FIMANUeberweisungErledigt();

                    // IntMyDataReader returns an int that widens into the long NR, so NR values
                    // beyond the Int32 range cannot arrive through this path.
                    buchungssatz.NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                    buchungssatz.Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");

                    buchungssatz.EMPF_NAME = FIMANDatenbank.StringMyDataReader(myDataReader, "EMPF_NAME");
                    buchungssatz.EMPF_KONTO = FIMANDatenbank.StringMyDataReader(myDataReader, "EMPF_KONTO");
                    buchungssatz.EMPF_BLZ = FIMANDatenbank.StringMyDataReader(myDataReader, "EMPF_BLZ");
                    buchungssatz.EMPF_BANK = FIMANDatenbank.StringMyDataReader(myDataReader, "EMPF_BANK");
                    buchungssatz.AUFTR_BANK = FIMANDatenbank.StringMyDataReader(myDataReader, "AUFTR_BANK");
                    buchungssatz.AUFTR_BLZ = FIMANDatenbank.StringMyDataReader(myDataReader, "AUFTR_BLZ");
                    buchungssatz.DATUM = FIMANDatenbank.DoubleMyDataReader(myDataReader, "DATUM");
                    buchungssatz.BETRAG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BETRAG");
                    buchungssatz.VERW1 = FIMANDatenbank.StringMyDataReader(myDataReader, "VERW1");
                    buchungssatz.VERW2 = FIMANDatenbank.StringMyDataReader(myDataReader, "VERW2");
                    buchungssatz.VERW3 = FIMANDatenbank.StringMyDataReader(myDataReader, "VERW3");
                    buchungssatz.VERW4 = FIMANDatenbank.StringMyDataReader(myDataReader, "VERW4");
                    buchungssatz.AG = FIMANDatenbank.StringMyDataReader(myDataReader, "AG");
                    buchungssatz.KONTO = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO");
                    buchungssatz.BELEG = FIMANDatenbank.StringMyDataReader(myDataReader, "BELEG");
                    buchungssatz.SOLL = FIMANDatenbank.StringMyDataReader(myDataReader, "SOLL");
                    buchungssatz.HABEN = FIMANDatenbank.StringMyDataReader(myDataReader, "HABEN");
                    buchungssatz.BUCHEN = FIMANDatenbank.IntMyDataReader(myDataReader, "BUCHEN");
                    buchungssatz.DTA = FIMANDatenbank.IntMyDataReader(myDataReader, "DTA");
                    // Column names are matched by the reader helper, so the mixed casing here has
                    // to match what that helper accepts.
                    buchungssatz.Angelegt = FIMANDatenbank.DoubleMyDataReader(myDataReader, "angelegt");
                    buchungssatz.Reserve1 = FIMANDatenbank.StringMyDataReader(myDataReader, "reserve1");
                    buchungssatz.Reserve2 = FIMANDatenbank.StringMyDataReader(myDataReader, "reserve2");
                    buchungssatz.BEMERKUNG = FIMANDatenbank.StringMyDataReader(myDataReader, "BEMERKUNG");
                    buchungssatz.IBAN = FIMANDatenbank.StringMyDataReader(myDataReader, "IBAN");
                    buchungssatz.BIC = FIMANDatenbank.StringMyDataReader(myDataReader, "BIC");
                    buchungssatz.ZIELLAND = FIMANDatenbank.StringMyDataReader(myDataReader, "ZIELLAND");
                    buchungssatz.Auslandsueberweisung = FIMANDatenbank.IntMyDataReader(myDataReader, "auslandsueberweisung");
                    buchungssatz.AUFTR_IBAN = FIMANDatenbank.StringMyDataReader(myDataReader, "AUFTR_IBAN");
                    buchungssatz.AUFTR_BIC = FIMANDatenbank.StringMyDataReader(myDataReader, "AUFTR_BIC");
                    buchungssatz.TERMIN_DATUM_ENDE = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "TERMIN_DATUM_ENDE");
                    // Any nonzero integer counts as true, e.g. 1 or 2 become true and 0 becomes
                    // false.
                    buchungssatz.Steuerrelevanz = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "Steuerrelevanz"));
                    buchungssatz.SteuerrelevanzKategorie = FIMANDatenbank.StringMyDataReader(myDataReader, "SteuerrelevanzKategorie");
                    // Rows with NR of zero or less, which the reader may yield for unusable
                    // records, are dropped instead of being returned.
                    if (buchungssatz.NR > 0)
                    {
                        listeBuchungssaetze.Add(buchungssatz);
                    }

                }
                // The reader is closed here on success; if an exception skips this line, the
                // finally block below closes it.
                myDataReader.Close();
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANUeberweisungErledigt_Auslesen", ex);
                throw;
            }
            finally
            {
                if (myDataReader != null)
                {
                    myDataReader.Close();
                }
            }


            return listeBuchungssaetze;
        }
    }
}
