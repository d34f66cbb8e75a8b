using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;

namespace FIMAN
{
    /// <summary>
    /// One of the user's own bank accounts, stored as a row of the EigeneBanken table and keyed by
    /// NR.
    /// </summary>
    public class FIMANEigeneBank
    {
        public int NR { get; set; }
        public string Bezeichnung { get; set; }
        public string Bank { get; set; }
        public string BLZ { get; set; }
        public string IBAN { get; set; }
        public string BIC { get; set; }
        public string Konto { get; set; }
        public int Index1 { get; set; }
        public string Nummer { get; set; }
        public bool DTA { get; set; }
        public bool HBCI { get; set; }
        public string HBCI_Bank { get; set; }
        public bool PIN { get; set; }

        /// <summary>
        /// Updates the row with this NR. When NR is 0 or less, nothing is written and false is
        /// returned.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "";
            bool LBoo_erfolg = false;

            // Runs before the NR check, so field values may be shortened even when no update takes
            // place.
            Pruefen(LSQLServer);

            if (NR > 0)
            {
                LStr_SQL = "";
                LStr_SQL += " Update [EigeneBanken] set ";
                LStr_SQL += "Bezeichnung    = @Bezeichnung,";
                LStr_SQL += "Bank           = @Bank ,";
                LStr_SQL += "BLZ            = @BLZ ,";
                LStr_SQL += "IBAN           = @IBAN ,";
                LStr_SQL += "BIC            = @BIC ,";
                LStr_SQL += "Konto          = @Konto ,";
                LStr_SQL += "Index1         = @Index1 ,";
                LStr_SQL += "Nummer         = @Nummer ,";
                LStr_SQL += "DTA            = @DTA ,";
                LStr_SQL += "HBCI           = @HBCI ,";
                LStr_SQL += "HBCI_Bank      = @HBCI_Bank ,";
                LStr_SQL += "PIN            = @PIN ";
                LStr_SQL += "WHERE NR       = @NR ";

                using (DbConnection dbcon = FIMANDatenbank.GetConnection(LSQLServer))
                {
                    DbCommand dbcom = FIMANDatenbank.Command(LSQLServer);

                    dbcom.CommandText = LStr_SQL;
                    dbcom.Connection = dbcon;
                    dbcom.Parameters.Add(FIMANDatenbank.Parameter("@Bezeichnung", DbType.String, LSQLServer, Bezeichnung));
                    dbcom.Parameters.Add(FIMANDatenbank.Parameter("@Bank", DbType.String, LSQLServer, Bank));
                    dbcom.Parameters.Add(FIMANDatenbank.Parameter("@BLZ", DbType.String, LSQLServer, BLZ));
                    dbcom.Parameters.Add(FIMANDatenbank.Parameter("@IBAN", DbType.String, LSQLServer, IBAN));
                    dbcom.Parameters.Add(FIMANDatenbank.Parameter("@BIC", DbType.String, LSQLServer, BIC));
                    dbcom.Parameters.Add(FIMANDatenbank.Parameter("@Konto", DbType.String, LSQLServer, Konto));
                    dbcom.Parameters.Add(FIMANDatenbank.Parameter("@Index1", DbType.Int32, LSQLServer, Index1));
                    dbcom.Parameters.Add(FIMANDatenbank.Parameter("@Nummer", DbType.String, LSQLServer, Nummer));
                    // The bool flags are stored as integers through Help.CInt. auslesen turns them
                    // back into bools with Convert.ToBoolean.
                    dbcom.Parameters.Add(FIMANDatenbank.Parameter("@DTA", DbType.Int32, LSQLServer, Help.CInt(DTA)));
                    dbcom.Parameters.Add(FIMANDatenbank.Parameter("@HBCI", DbType.Int32, LSQLServer, Help.CInt(HBCI)));
                    dbcom.Parameters.Add(FIMANDatenbank.Parameter("@HBCI_Bank", DbType.String, LSQLServer, HBCI_Bank));
                    dbcom.Parameters.Add(FIMANDatenbank.Parameter("@PIN", DbType.Int32, LSQLServer, Help.CInt(PIN)));
                    dbcom.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));

                    bool LBoo_isOpen = false;
                    try
                    {
                        FIMANDatenbank.GetTimeout(dbcom, LMandant);
                        LBoo_isOpen = FIMANDatenbank.conOpen(dbcon);
                        dbcom.ExecuteNonQuery();
                        LBoo_erfolg = true;
                    }
                    catch (Exception ex)
                    {
                        LBoo_erfolg = false;
                        FIMANLogging.WriteErrorLog("ERROR", "FIMANEigeneBank:Change", ex);
                        throw;
                    }
                    finally
                    {
                        FIMANDatenbank.conClose(LBoo_isOpen, dbcon);
                    }
                }
            }
            return LBoo_erfolg;
        }

        /// <summary>
        /// Inserts a new row. NR is not sent, so the database assigns it, and this object's NR is
        /// not updated afterwards.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "";
            bool LBoo_erfolg = false;

            Pruefen(LSQLServer);

            LStr_SQL = "";
            LStr_SQL += "INSERT INTO [EigeneBanken] (";
            LStr_SQL += "Bezeichnung,";
            LStr_SQL += "Bank ,";
            LStr_SQL += "BLZ ,";
            LStr_SQL += "IBAN ,";
            LStr_SQL += "BIC ,";
            LStr_SQL += "Konto ,";
            LStr_SQL += "Index1 ,";
            LStr_SQL += "Nummer ,";
            LStr_SQL += "DTA ,";
            LStr_SQL += "HBCI ,";
            LStr_SQL += "HBCI_Bank ,";
            LStr_SQL += "PIN )";
            LStr_SQL += "Values (@Bezeichnung";
            LStr_SQL += ",@Bank";
            LStr_SQL += ",@BLZ";
            LStr_SQL += ",@IBAN";
            LStr_SQL += ",@BIC";
            LStr_SQL += ",@Konto";
            LStr_SQL += ",@Index1";
            LStr_SQL += ",@Nummer";
            LStr_SQL += ",@DTA";
            LStr_SQL += ",@HBCI";
            LStr_SQL += ",@HBCI_Bank";
            LStr_SQL += ",@PIN)";

            using (DbConnection dbcon = FIMANDatenbank.GetConnection(LSQLServer))
            {
                DbCommand dbcom = FIMANDatenbank.Command(LSQLServer);

                dbcom.CommandText = LStr_SQL;
                dbcom.Connection = dbcon;
                dbcom.Parameters.Add(FIMANDatenbank.Parameter("@Bezeichnung", DbType.String, LSQLServer, Bezeichnung));
                dbcom.Parameters.Add(FIMANDatenbank.Parameter("@Bank", DbType.String, LSQLServer, Bank));
                dbcom.Parameters.Add(FIMANDatenbank.Parameter("@BLZ", DbType.String, LSQLServer, BLZ));
                dbcom.Parameters.Add(FIMANDatenbank.Parameter("@IBAN", DbType.String, LSQLServer, IBAN));
                dbcom.Parameters.Add(FIMANDatenbank.Parameter("@BIC", DbType.String, LSQLServer, BIC));
                dbcom.Parameters.Add(FIMANDatenbank.Parameter("@Konto", DbType.String, LSQLServer, Konto));
                dbcom.Parameters.Add(FIMANDatenbank.Parameter("@Index1", DbType.Int32, LSQLServer, Index1));
                dbcom.Parameters.Add(FIMANDatenbank.Parameter("@Nummer", DbType.String, LSQLServer, Nummer));
                dbcom.Parameters.Add(FIMANDatenbank.Parameter("@DTA", DbType.Int32, LSQLServer, Help.CInt(DTA)));
                dbcom.Parameters.Add(FIMANDatenbank.Parameter("@HBCI", DbType.Int32, LSQLServer, Help.CInt(HBCI)));
                dbcom.Parameters.Add(FIMANDatenbank.Parameter("@HBCI_Bank", DbType.String, LSQLServer, HBCI_Bank));
                dbcom.Parameters.Add(FIMANDatenbank.Parameter("@PIN", DbType.Int32, LSQLServer, Help.CInt(PIN)));

                bool LBoo_isOpen = false;
                try
                {
                    FIMANDatenbank.GetTimeout(dbcom, LMandant);
                    LBoo_isOpen = FIMANDatenbank.conOpen(dbcon);
                    dbcom.ExecuteNonQuery();
                    LBoo_erfolg = true;
                }
                catch (Exception ex)
                {
                    LBoo_erfolg = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANEigeneBank:Add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(LBoo_isOpen, dbcon);
                }
            }
            return LBoo_erfolg;
        }

        /// <summary>
        /// Loads the row with NR equal to SuchID into this object. Returns false when no row
        /// matches, leaving the fields unchanged.
        /// </summary>
        public bool read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool LBoo_erfolgreich = false;

            string LStr_SQL = "";
            LStr_SQL = "Select * from [EigeneBanken] WHERE NR=@nr order by Bank ASC";
            DbCommand dbcom = FIMANDatenbank.Command(LSQLServer);
            DbConnection dbcon = FIMANDatenbank.GetConnection(LSQLServer);
            dbcom.Connection = dbcon;

            bool LBoo_isOpen = false;

            try
            {
                FIMANDatenbank.GetTimeout(dbcom, LMandant);
                dbcom.CommandText = LStr_SQL;
                // The name "@Nr" differs in case from "@nr" in the SQL text, so matching it
                // depends on the provider's name comparison.
                dbcom.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, SuchID));
                //Verbindung-Oeffnen_4_DataReader-----------------------------------------------
                LBoo_isOpen = FIMANDatenbank.conOpen(dbcon);
                //------------------------------------------------------------------------------
                DbDataReader myDataReader;
                myDataReader = dbcom.ExecuteReader();

                // NR selects at most one row in normal use. If several rows matched, the last one
                // read would win.
                while (myDataReader.Read())
                {
                    LBoo_erfolgreich = auslesen(myDataReader);
                }
                return LBoo_erfolgreich;
            }
            catch (Exception)
            {
                LBoo_erfolgreich = false;
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBoo_isOpen, dbcon);
            }
        }

        /// <summary>
        /// Returns all accounts sorted by bank name. The list is empty when the table has no rows.
        /// </summary>
        public static List<FIMANEigeneBank> Liste(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANEigeneBank> LLis_Ergebnis = new List<FIMANEigeneBank>();

            string LStr_SQL = "";
            LStr_SQL = "Select * from [EigeneBanken] order by Bank ASC";
            DbCommand dbcom = FIMANDatenbank.Command(LSQLServer);
            DbConnection dbcon = FIMANDatenbank.GetConnection(LSQLServer);
            dbcom.Connection = dbcon;

            bool LBoo_isOpen = false;

            try
            {
                FIMANDatenbank.GetTimeout(dbcom, LMandant);
                dbcom.CommandText = LStr_SQL;
                //Verbindung-Oeffnen_4_DataReader-----------------------------------------------
                LBoo_isOpen = FIMANDatenbank.conOpen(dbcon);
                //------------------------------------------------------------------------------
                DbDataReader myDataReader;
                myDataReader = dbcom.ExecuteReader();

                while (myDataReader.Read())
                {
                    FIMANEigeneBank LCla_rec = new FIMANEigeneBank();
                    bool LBoo_erfolg = LCla_rec.auslesen(myDataReader);
                    // auslesen either returns true or throws, so every row read is added.
                    if (LBoo_erfolg == true)
                    {
                        LLis_Ergebnis.Add(LCla_rec);
                    }
                }
                return LLis_Ergebnis;
            }
            catch (Exception)
            {
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBoo_isOpen, dbcon);
            }
        }

        /// <summary>
        /// Deletes the row with this NR inside a transaction. Deleting an NR that does not exist
        /// still succeeds.
        /// </summary>
        public bool delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool LBoo_erg = false;

            DbCommand dbcom = FIMANDatenbank.Command(LSQLServer);
            DbConnection dbcon = FIMANDatenbank.GetConnection(LSQLServer);
            dbcom.Connection = dbcon;
            dbcom.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));
            DbTransaction myTrans = null;

            bool LBoo_isOpen = false;

            try
            {
                FIMANDatenbank.GetTimeout(dbcom, LMandant);
                LBoo_isOpen = FIMANDatenbank.conOpen(dbcon);
                myTrans = dbcon.BeginTransaction();
                dbcom.Transaction = myTrans;
                dbcom.CommandText = "Delete from [EigeneBanken] WHERE NR= @NR";
                dbcom.ExecuteNonQuery();

                myTrans.Commit();

                LBoo_erg = true;
            }
            catch (Exception)
            {
                // When the failure happens before BeginTransaction, myTrans is still null at this
                // point.
                if (myTrans != null)
                {
                    myTrans.Rollback();
                }
                LBoo_erg = false;
                throw;
            }
            finally
            {
                // The connection is closed on every path, as in the other methods.
                FIMANDatenbank.conClose(LBoo_isOpen, dbcon);
            }

            return LBoo_erg;
        }

        /// <summary>
        /// Copies the current reader row into this object's properties. Column names must match
        /// those of the EigeneBanken table.
        /// </summary>
        private bool auslesen(DbDataReader myDataReader)
        {
            bool LBoo_erg = false;
            try
            {
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                Bezeichnung = FIMANDatenbank.StringMyDataReader(myDataReader, "Bezeichnung");
                Bank = FIMANDatenbank.StringMyDataReader(myDataReader, "Bank");
                BLZ = FIMANDatenbank.StringMyDataReader(myDataReader, "BLZ");
                IBAN = FIMANDatenbank.StringMyDataReader(myDataReader, "IBAN");
                BIC = FIMANDatenbank.StringMyDataReader(myDataReader, "BIC");
                Konto = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto");
                Index1 = FIMANDatenbank.IntMyDataReader(myDataReader, "Index1");
                Nummer = FIMANDatenbank.StringMyDataReader(myDataReader, "Nummer");
                DTA = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "DTA"));
                HBCI = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "HBCI"));
                HBCI_Bank = FIMANDatenbank.StringMyDataReader(myDataReader, "HBCI_Bank");
                PIN = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "PIN"));

                LBoo_erg = true;
            }
            catch (Exception ex)
            {
                LBoo_erg = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANEigeneBank_auslesen", ex);
                throw;
            }
            return LBoo_erg;
        }

        /// <summary>
        /// Passes each string field through LaengenPrüfung with a maximum length, for example BLZ
        /// 8, IBAN 34 and BIC 11. This happens before every insert or update.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            try
            {
                Bezeichnung = FIMANDatenbank.LaengenPrüfung(Bezeichnung, 250);
                Bank = FIMANDatenbank.LaengenPrüfung(Bank, 250);
                BLZ = FIMANDatenbank.LaengenPrüfung(BLZ, 8);
                IBAN = FIMANDatenbank.LaengenPrüfung(IBAN, 34);
                BIC = FIMANDatenbank.LaengenPrüfung(BIC, 11);
                Konto = FIMANDatenbank.LaengenPrüfung(Konto, 250);
                Nummer = FIMANDatenbank.LaengenPrüfung(Nummer, 250);
                HBCI_Bank = FIMANDatenbank.LaengenPrüfung(HBCI_Bank, 250);
            }
            catch (Exception)
            {
                throw;
            }
        }
    }
}
