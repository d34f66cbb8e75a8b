using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;

namespace FIMAN
{
    /// <summary>
    /// One row of the [BankingKontoauszug] table. NR is the row key: Change and delete address a
    /// row by it, and Add never writes it, so it only gets a value from Read, ReadCheck or the list
    /// loaders.
    /// </summary>
    public class FIMANBankingKontoauszug
    {
        public int      NR { get; set; }
        public string   KontoNummer { get; set; }
        public DateTime ValidityDate { get; set; }
        public DateTime EntryDate { get; set; }
        public string   BusinessTransactionText { get; set; }
        public double   Amount { get; set; }
        public string   CurrencyCode { get; set; }
        public string   OriginalCurrencyCode { get; set; }
        public double   OriginalAmount { get; set; }
        public string   VerwendungsZweck0 { get; set; }
        public string   Verwendungszweck1 { get; set; }
        public string   Verwendungszweck2 { get; set; }
        public string   Verwendungszweck3 { get; set; }
        public string   Verwendungszweck4 { get; set; }
        public string   VerwendungsZweck5 { get; set; }
        public string   BusinessTransactionCode { get; set; }
        public string   InstitutionReference { get; set; }
        public string   PrimaNoteNumber { get; set; }
        public string   TextKeySupplement { get; set; }
        public string   TransactionType { get; set; }
        public string   UeberweisungsName { get; set; }
        public string   AccountNumber { get; set; }
        public string   Bankcode { get; set; }

        /// <summary>
        /// Writes every column of this entry back to the row with the same NR. Pruefen runs first
        /// and replaces the string fields with their checked values, so the caller sees those
        /// changes even when nothing is written.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "";
            bool Erfolg = false;

            Pruefen(LSQLServer);

            // An NR of zero or less means the entry has never been stored or read. In that case no
            // statement is run and the method returns false without throwing.
            if (this.NR > 0)
            {
                LStr_SQL =                      "";
                LStr_SQL = LStr_SQL + " Update [BankingKontoauszug] set ";
                LStr_SQL = LStr_SQL + "KontoNummer                = @KontoNummer,";
                LStr_SQL = LStr_SQL + "ValidityDate               = @ValidityDate,";
                LStr_SQL = LStr_SQL + "EntryDate                  = @EntryDate,";
                LStr_SQL = LStr_SQL + "BusinessTransactionText    = @BusinessTransactionText,";
                LStr_SQL = LStr_SQL + "Amount                     = @Amount,";
                LStr_SQL = LStr_SQL + "CurrencyCode               = @CurrencyCode,";
                LStr_SQL = LStr_SQL + "OriginalCurrencyCode       = @OriginalCurrencyCode,";
                LStr_SQL = LStr_SQL + "OriginalAmount             = @OriginalAmount,";
                LStr_SQL = LStr_SQL + "VerwendungsZweck0          = @VerwendungsZweck0,";
                LStr_SQL = LStr_SQL + "Verwendungszweck1          = @Verwendungszweck1,";
                LStr_SQL = LStr_SQL + "Verwendungszweck2          = @Verwendungszweck2,";
                LStr_SQL = LStr_SQL + "Verwendungszweck3          = @Verwendungszweck3,";
                LStr_SQL = LStr_SQL + "Verwendungszweck4          = @Verwendungszweck4,";
                LStr_SQL = LStr_SQL + "VerwendungsZweck5          = @VerwendungsZweck5,";
                LStr_SQL = LStr_SQL + "BusinessTransactionCode    = @BusinessTransactionCode,";
                LStr_SQL = LStr_SQL + "InstitutionReference       = @InstitutionReference,";
                LStr_SQL = LStr_SQL + "PrimaNoteNumber            = @PrimaNoteNumber,";
                LStr_SQL = LStr_SQL + "TextKeySupplement          = @TextKeySupplement,";
                LStr_SQL = LStr_SQL + "TransactionType            = @TransactionType,";
                LStr_SQL = LStr_SQL + "UeberweisungsName          = @UeberweisungsName,";
                LStr_SQL = LStr_SQL + "AccountNumber              = @AccountNumber,";
                LStr_SQL = LStr_SQL + "Bankcode                   = @Bankcode ";
                LStr_SQL = LStr_SQL + "WHERE NR                   = @NR ";

                using (System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
                {
                    System.Data.Common.DbCommand LSQLCommand;
                    LSQLCommand = FIMANDatenbank.Command(LSQLServer);
                    LSQLCommand.CommandText = LStr_SQL;
                    LSQLCommand.Connection  = con;

                    // Parameters are added in the same order as their placeholders appear in the
                    // statement, with @NR last for the WHERE clause. Keep that order if columns
                    // are added, in case the provider binds parameters by position rather than by
                    // name.
                    LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KontoNummer",                 DbType.String,      LSQLServer, this.KontoNummer));
                    LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@ValidityDate",                DbType.DateTime,    LSQLServer, this.ValidityDate));
                    LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EntryDate",                   DbType.DateTime,    LSQLServer, this.EntryDate));
                    LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@BusinessTransactionText",     DbType.String,      LSQLServer, this.BusinessTransactionText));
                    LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Amount",                      DbType.Double,      LSQLServer, this.Amount));
                    LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@CurrencyCode",                DbType.String,      LSQLServer, this.CurrencyCode));
                    LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@OriginalCurrencyCode",        DbType.String,      LSQLServer, this.OriginalCurrencyCode));
                    LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@OriginalAmount",              DbType.Double,      LSQLServer, this.OriginalAmount));
                    LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@VerwendungsZweck0",           DbType.String,      LSQLServer, this.VerwendungsZweck0));
                    LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Verwendungszweck1",           DbType.String,      LSQLServer, this.Verwendungszweck1));
                    LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Verwendungszweck2",           DbType.String,      LSQLServer, this.Verwendungszweck2));
                    LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Verwendungszweck3",           DbType.String,      LSQLServer, this.Verwendungszweck3));
                    LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Verwendungszweck4",           DbType.String,      LSQLServer, this.Verwendungszweck4));
                    LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@VerwendungsZweck5",           DbType.String,      LSQLServer, this.VerwendungsZweck5));
                    LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@BusinessTransactionCode",     DbType.String,      LSQLServer, this.BusinessTransactionCode));
                    LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@InstitutionReference",        DbType.String,      LSQLServer, this.InstitutionReference));
                    LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@PrimaNoteNumber",             DbType.String,      LSQLServer, this.PrimaNoteNumber));
                    LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@TextKeySupplement",           DbType.String,      LSQLServer, this.TextKeySupplement));
                    LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@TransactionType",             DbType.String,      LSQLServer, this.TransactionType));
                    LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@UeberweisungsName",           DbType.String,      LSQLServer, this.UeberweisungsName));
                    LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@AccountNumber",               DbType.String,      LSQLServer, this.AccountNumber));
                    LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Bankcode",                    DbType.String,      LSQLServer, this.Bankcode));
                    LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR",                          DbType.Int32,       LSQLServer, this.NR));

                    bool connectionOpen = false;
                    try
                    {
                        // The timeout is set from the tenant before the connection is opened.
                        // connectionOpen records what conOpen returned, and conClose in the
                        // finally block gets that value.
                        FIMANDatenbank.GetTimeout(LSQLCommand, LMandant);
                        connectionOpen = FIMANDatenbank.conOpen(con);
                        LSQLCommand.ExecuteNonQuery();
                        Erfolg = true;
                    }
                    catch (Exception ex)
                    {
                        Erfolg = false;
                        FIMANLogging.WriteErrorLog("ERROR", "FIMANBankingKontoauszug_change", ex);
                        throw;
                    }
                    finally
                    {
                        FIMANDatenbank.conClose(connectionOpen, con);
                    }
                }
            }

            return Erfolg;
        }

        /// <summary>
        /// Inserts this entry as a new row. NR is not part of the column list and is not read back
        /// afterwards, so this instance keeps its old NR after a successful insert.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "";
            bool Erfolg = false;

            // The length checks run before the statement is built, so the inserted values are the
            // checked ones.
            Pruefen(LSQLServer);

            LStr_SQL =              "";
            LStr_SQL = LStr_SQL +   "INSERT INTO [BankingKontoauszug] ("; 
            LStr_SQL = LStr_SQL +   "KontoNummer,";
            LStr_SQL = LStr_SQL +   "ValidityDate,";
            LStr_SQL = LStr_SQL +   "EntryDate,";
            LStr_SQL = LStr_SQL +   "BusinessTransactionText,";
            LStr_SQL = LStr_SQL +   "Amount,";
            LStr_SQL = LStr_SQL +   "CurrencyCode,";
            LStr_SQL = LStr_SQL +   "OriginalCurrencyCode,";
            LStr_SQL = LStr_SQL +   "OriginalAmount,";
            LStr_SQL = LStr_SQL +   "VerwendungsZweck0,";
            LStr_SQL = LStr_SQL +   "Verwendungszweck1,";
            LStr_SQL = LStr_SQL +   "Verwendungszweck2,";
            LStr_SQL = LStr_SQL +   "Verwendungszweck3,";
            LStr_SQL = LStr_SQL +   "Verwendungszweck4,";
            LStr_SQL = LStr_SQL +   "VerwendungsZweck5,";
            LStr_SQL = LStr_SQL +   "BusinessTransactionCode,";
            LStr_SQL = LStr_SQL +   "InstitutionReference,";
            LStr_SQL = LStr_SQL +   "PrimaNoteNumber,";
            LStr_SQL = LStr_SQL +   "TextKeySupplement,";
            LStr_SQL = LStr_SQL +   "TransactionType,";
            LStr_SQL = LStr_SQL +   "UeberweisungsName,";
            LStr_SQL = LStr_SQL +   "AccountNumber,";
            LStr_SQL = LStr_SQL +   "Bankcode)";

            // The VALUES list must follow the column list above one for one. Adding a column means
            // adding it in both lists, in the same position.
            LStr_SQL = LStr_SQL +   "Values (@KontoNummer,";
            LStr_SQL = LStr_SQL +   "@ValidityDate,";
            LStr_SQL = LStr_SQL +   "@EntryDate,";
            LStr_SQL = LStr_SQL +   "@BusinessTransactionText,";
            LStr_SQL = LStr_SQL +   "@Amount,";
            LStr_SQL = LStr_SQL +   "@CurrencyCode,";
            LStr_SQL = LStr_SQL +   "@OriginalCurrencyCode,";
            LStr_SQL = LStr_SQL +   "@OriginalAmount,";
            LStr_SQL = LStr_SQL +   "@VerwendungsZweck0,";
            LStr_SQL = LStr_SQL +   "@Verwendungszweck1,";
            LStr_SQL = LStr_SQL +   "@Verwendungszweck2,";
            LStr_SQL = LStr_SQL +   "@Verwendungszweck3,";
            LStr_SQL = LStr_SQL +   "@Verwendungszweck4,";
            LStr_SQL = LStr_SQL +   "@VerwendungsZweck5,";
            LStr_SQL = LStr_SQL +   "@BusinessTransactionCode,";
            LStr_SQL = LStr_SQL +   "@InstitutionReference,";
            LStr_SQL = LStr_SQL +   "@PrimaNoteNumber,";
            LStr_SQL = LStr_SQL +   "@TextKeySupplement,";
            LStr_SQL = LStr_SQL +   "@TransactionType,";
            LStr_SQL = LStr_SQL +   "@UeberweisungsName,";
            LStr_SQL = LStr_SQL +   "@AccountNumber,";
            LStr_SQL = LStr_SQL +   "@Bankcode)";


            using (System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
            {
                System.Data.Common.DbCommand LSQLCommand;
                LSQLCommand = FIMANDatenbank.Command(LSQLServer);
                LSQLCommand.CommandText = LStr_SQL;
                LSQLCommand.Connection  = con;

                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KontoNummer",                 DbType.String,      LSQLServer, this.KontoNummer));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@ValidityDate",                DbType.DateTime,    LSQLServer, this.ValidityDate));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EntryDate",                   DbType.DateTime,    LSQLServer, this.EntryDate));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@BusinessTransactionText",     DbType.String,      LSQLServer, this.BusinessTransactionText));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Amount",                      DbType.Double,      LSQLServer, this.Amount));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@CurrencyCode",                DbType.String,      LSQLServer, this.CurrencyCode));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@OriginalCurrencyCode",        DbType.String,      LSQLServer, this.OriginalCurrencyCode));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@OriginalAmount",              DbType.Double,      LSQLServer, this.OriginalAmount));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@VerwendungsZweck0",           DbType.String,      LSQLServer, this.VerwendungsZweck0));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Verwendungszweck1",           DbType.String,      LSQLServer, this.Verwendungszweck1));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Verwendungszweck2",           DbType.String,      LSQLServer, this.Verwendungszweck2));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Verwendungszweck3",           DbType.String,      LSQLServer, this.Verwendungszweck3));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Verwendungszweck4",           DbType.String,      LSQLServer, this.Verwendungszweck4));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@VerwendungsZweck5",           DbType.String,      LSQLServer, this.VerwendungsZweck5));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@BusinessTransactionCode",     DbType.String,      LSQLServer, this.BusinessTransactionCode));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@InstitutionReference",        DbType.String,      LSQLServer, this.InstitutionReference));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@PrimaNoteNumber",             DbType.String,      LSQLServer, this.PrimaNoteNumber));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@TextKeySupplement",           DbType.String,      LSQLServer, this.TextKeySupplement));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@TransactionType",             DbType.String,      LSQLServer, this.TransactionType));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@UeberweisungsName",           DbType.String,      LSQLServer, this.UeberweisungsName));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@AccountNumber",               DbType.String,      LSQLServer, this.AccountNumber));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Bankcode",                    DbType.String,      LSQLServer, this.Bankcode));

                bool connectionOpen = false;
                try
                {
                    FIMANDatenbank.GetTimeout(LSQLCommand, LMandant);
                    connectionOpen = FIMANDatenbank.conOpen(con);
                    LSQLCommand.ExecuteNonQuery();
                    Erfolg = true;
                }
                catch (Exception ex)
                {
                    Erfolg = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANBankingKontoauszug_add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(connectionOpen, con);
                }
            }

            return Erfolg;
        }

        /// <summary>
        /// Looks for a stored row that matches the given entry on ten columns: account, both dates,
        /// booking text, amount, currency, first payment purpose, transfer name, account number and
        /// bank code. The other purpose lines, codes and references are not compared, so two
        /// entries that differ only there count as the same.
        /// </summary>
        public bool ReadCheck(FIMANBankingKontoauszug auszug, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Stays false when no row matches. In that case this instance is left as it was.
            bool Erfolg = false;

            string LStr_SQL = "";
            LStr_SQL =                  "";
            // Each column is compared with "=", so a column holds a match only when its stored
            // value is equal to the parameter. Amount is a double and must match the stored value
            // exactly.
            LStr_SQL = LStr_SQL +       "Select * from [BankingKontoauszug] ";
            LStr_SQL = LStr_SQL +       "WHERE        ";
            LStr_SQL = LStr_SQL +       "Kontonummer             =@Kontonummer and ";
            LStr_SQL = LStr_SQL +       "ValidityDate            =@ValidityDate and ";
            LStr_SQL = LStr_SQL +       "EntryDate               =@EntryDate and ";
            LStr_SQL = LStr_SQL +       "BusinessTransactionText =@BusinessTransactionText and ";
            LStr_SQL = LStr_SQL +       "Amount                  =@Amount and ";
            LStr_SQL = LStr_SQL +       "CurrencyCode            =@CurrencyCode and ";
            LStr_SQL = LStr_SQL +       "VerwendungsZweck0       =@VerwendungsZweck0 and ";
            LStr_SQL = LStr_SQL +       "UeberweisungsName       =@UeberweisungsName and ";
            LStr_SQL = LStr_SQL +       "AccountNumber           =@AccountNumber and ";
            LStr_SQL = LStr_SQL +       "Bankcode                =@Bankcode ";

            System.Data.Common.DbCommand    LSQLCommand         = FIMANDatenbank.Command(LSQLServer);
            System.Data.Common.DbConnection LSQLDatenbankDaten  = FIMANDatenbank.GetConnection(LSQLServer);
            LSQLCommand.Connection = LSQLDatenbankDaten;

            bool connectionOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(LSQLCommand, LMandant);
                LSQLCommand.CommandText = LStr_SQL;
                // These parameters are filled from the passed entry, not from this instance. The
                // row that is found is read into this instance by auslesen.
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Kontonummer",                 DbType.String,      LSQLServer, auszug.KontoNummer));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@ValidityDate",                DbType.DateTime,    LSQLServer, auszug.ValidityDate));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EntryDate",                   DbType.DateTime,    LSQLServer, auszug.EntryDate));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@BusinessTransactionText",     DbType.String,      LSQLServer, auszug.BusinessTransactionText));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Amount",                      DbType.Double,      LSQLServer, auszug.Amount));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@CurrencyCode",                DbType.String,      LSQLServer, auszug.CurrencyCode));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@VerwendungsZweck0",           DbType.String,      LSQLServer, auszug.VerwendungsZweck0));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@UeberweisungsName",           DbType.String,      LSQLServer, auszug.UeberweisungsName));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@AccountNumber",               DbType.String,      LSQLServer, auszug.AccountNumber));
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Bankcode",                    DbType.String,      LSQLServer, auszug.Bankcode));

                connectionOpen = FIMANDatenbank.conOpen(LSQLDatenbankDaten);
                System.Data.Common.DbDataReader myDataReader = LSQLCommand.ExecuteReader();

                // When several rows match, each one overwrites the fields in turn, so this
                // instance ends up holding the last row the reader returns.
                while (myDataReader.Read())
                {
                    Erfolg = auslesen(myDataReader);
                }
            }
            catch (Exception ex)
            {
                Erfolg = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBankingKontoauszug_read2", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(connectionOpen, LSQLDatenbankDaten);
            }
            return Erfolg;
        }

        /// <summary>
        /// Loads the row whose NR equals SuchID into this instance. Returns false and leaves the
        /// fields untouched when no row has that NR.
        /// </summary>
        public bool Read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Erfolg = false;

            string LStr_SQL = "";
            // "ASC" applies only to Nr. KontoNummer is sorted ascending by default. With the NR
            // filter, at most the rows sharing that NR are ordered.
            LStr_SQL = "Select * from [BankingKontoauszug] WHERE NR=@nr order by KontoNummer,Nr ASC";

            System.Data.Common.DbCommand    LSQLCommand         = FIMANDatenbank.Command(LSQLServer);
            System.Data.Common.DbConnection LSQLDatenbankDaten  = FIMANDatenbank.GetConnection(LSQLServer);
            LSQLCommand.Connection = LSQLDatenbankDaten;

            bool connectionOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(LSQLCommand, LMandant);
                LSQLCommand.CommandText = LStr_SQL;
                // The name differs in case from "@nr" in the statement. Binding depends on how the
                // provider treats parameter names.
                LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, SuchID));

                connectionOpen = FIMANDatenbank.conOpen(LSQLDatenbankDaten);
                System.Data.Common.DbDataReader myDataReader = LSQLCommand.ExecuteReader();

                while (myDataReader.Read())
                {
                    Erfolg = auslesen(myDataReader);
                }
            }
            catch (Exception ex)
            {
                Erfolg = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBankingKontoauszug_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(connectionOpen, LSQLDatenbankDaten);
            }
            return Erfolg;
        }

        /// <summary>
        /// Runs a query that has no parameters and turns each row into a new entry. The connection
        /// passed in is closed in the finally block, so callers hand over a fresh connection and do
        /// not reuse it.
        /// </summary>
        private static List<FIMANBankingKontoauszug> Liste(string LStr_SQL, System.Data.Common.DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            List<FIMANBankingKontoauszug> LFIManBanking = new List<FIMANBankingKontoauszug>();

            System.Data.Common.DbCommand LSQLCommand = FIMANDatenbank.Command(LSQLServer);
            LSQLCommand.Connection = con;

            bool connectionOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(LSQLCommand, LMandant);
                LSQLCommand.CommandText = LStr_SQL;

                connectionOpen = FIMANDatenbank.conOpen(con);
                System.Data.Common.DbDataReader myDataReader = LSQLCommand.ExecuteReader();

                while (myDataReader.Read())
                {
                    FIMANBankingKontoauszug kmmv = new FIMANBankingKontoauszug();
                    // Only rows for which auslesen returns true are added. Because auslesen
                    // rethrows on error, a bad row ends the whole list with an exception rather
                    // than being skipped.
                    if (kmmv.auslesen(myDataReader)) LFIManBanking.Add(kmmv);
                }
            }
            catch (Exception ex)
            {
                // Any error is logged and rethrown, so an empty list always means that no rows
                // were found.
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBankingKontoauszug_Liste", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(connectionOpen, con);
            }
            return LFIManBanking;
        }

        /// <summary>
        /// Returns every stored entry, for all accounts.
        /// </summary>
        public static List<FIMANBankingKontoauszug> ReadListe(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANBankingKontoauszug> LFIManBanking = new List<FIMANBankingKontoauszug>();

            string LStr_SQL = "";
            // Rows are sorted by KontoNummer ascending, and within one account by Nr descending,
            // because DESC only applies to Nr. For example, account A rows 7, 5, 2 come before
            // account B rows 9, 3.
            LStr_SQL = "Select * from [BankingKontoauszug] order by KontoNummer,Nr DESC";

            System.Data.Common.DbConnection LSQLDatenbankDaten = FIMANDatenbank.GetConnection(LSQLServer);
            return Liste(LStr_SQL, LSQLDatenbankDaten, LMandant, LSQLServer);
        }

        /// <summary>
        /// Deletes the row with this entry's NR inside its own transaction. The instance itself
        /// keeps its values after the delete.
        /// </summary>
        public bool delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Erfolg = false;

            System.Data.Common.DbCommand LSQLCommand = FIMANDatenbank.Command(LSQLServer);
            System.Data.Common.DbConnection LSQLDatenbankDaten = FIMANDatenbank.GetConnection(LSQLServer);
            LSQLCommand.Connection = LSQLDatenbankDaten;
            LSQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, NR));
            System.Data.Common.DbTransaction LSQLDatenbankTransaktion = null;

            bool connectionOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(LSQLCommand, LMandant);
                connectionOpen = FIMANDatenbank.conOpen(LSQLDatenbankDaten);

                // The transaction can only begin once the connection is open, and the command has
                // to be enlisted in it before it executes.
                LSQLDatenbankTransaktion = LSQLDatenbankDaten.BeginTransaction();
                LSQLCommand.Transaction  = LSQLDatenbankTransaktion;

                LSQLCommand.CommandText = "Delete from [BankingKontoauszug] WHERE NR= @NR";
                LSQLCommand.ExecuteNonQuery();

                LSQLDatenbankTransaktion.Commit();

                Erfolg = true;
            }
            catch (Exception ex)
            {
                // Rolls back the transaction, if one was begun, before the error is logged and
                // rethrown.
                if (LSQLDatenbankTransaktion != null) LSQLDatenbankTransaktion.Rollback();
                Erfolg = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBankingKontoauszug_delete", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(connectionOpen, LSQLDatenbankDaten);
            }
            return Erfolg;
        }

        /// <summary>
        /// Copies the current reader row into this instance, using the column names of the table.
        /// Returns true after all fields are set. On a conversion error it logs and rethrows, so it
        /// never returns false.
        /// </summary>
        private bool auslesen(System.Data.Common.DbDataReader myDataReader)
        {
            bool Erfolg = false;
            try
            {
                // How NULL columns turn into values is decided by the FIMANDatenbank reader
                // helpers, not here.
                NR                              = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                KontoNummer                     = FIMANDatenbank.StringMyDataReader(myDataReader, "KontoNummer");
                ValidityDate                    = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "ValidityDate");
                EntryDate                       = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "EntryDate");
                BusinessTransactionText         = FIMANDatenbank.StringMyDataReader(myDataReader, "BusinessTransactionText");
                Amount                          = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Amount");
                CurrencyCode                    = FIMANDatenbank.StringMyDataReader(myDataReader, "CurrencyCode");
                OriginalCurrencyCode            = FIMANDatenbank.StringMyDataReader(myDataReader, "OriginalCurrencyCode");
                OriginalAmount                  = FIMANDatenbank.DoubleMyDataReader(myDataReader, "OriginalAmount");
                VerwendungsZweck0               = FIMANDatenbank.StringMyDataReader(myDataReader, "VerwendungsZweck0");
                Verwendungszweck1               = FIMANDatenbank.StringMyDataReader(myDataReader, "Verwendungszweck1");
                Verwendungszweck2               = FIMANDatenbank.StringMyDataReader(myDataReader, "Verwendungszweck2");
                Verwendungszweck3               = FIMANDatenbank.StringMyDataReader(myDataReader, "Verwendungszweck3");
                Verwendungszweck4               = FIMANDatenbank.StringMyDataReader(myDataReader, "Verwendungszweck4");
                VerwendungsZweck5               = FIMANDatenbank.StringMyDataReader(myDataReader, "VerwendungsZweck5");
                BusinessTransactionCode         = FIMANDatenbank.StringMyDataReader(myDataReader, "BusinessTransactionCode");
                InstitutionReference            = FIMANDatenbank.StringMyDataReader(myDataReader, "InstitutionReference");
                PrimaNoteNumber                 = FIMANDatenbank.StringMyDataReader(myDataReader, "PrimaNoteNumber");
                TextKeySupplement               = FIMANDatenbank.StringMyDataReader(myDataReader, "TextKeySupplement");
                TransactionType                 = FIMANDatenbank.StringMyDataReader(myDataReader, "TransactionType");
                UeberweisungsName               = FIMANDatenbank.StringMyDataReader(myDataReader, "UeberweisungsName");
                AccountNumber                   = FIMANDatenbank.StringMyDataReader(myDataReader, "AccountNumber");
                Bankcode                        = FIMANDatenbank.StringMyDataReader(myDataReader, "Bankcode");

                Erfolg = true;
            }
            catch (Exception ex)
            {
                Erfolg = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBankingKontoauszug_auslesen", ex);
                throw;
            }
            return Erfolg;
        }

        /// <summary>
        /// Replaces each string field with the result of FIMANDatenbank.LaengenPrüfung against its
        /// limit. KontoNummer is limited to 15 and every other string field to 250. The dates and
        /// amounts are not checked.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            try
            {
                // Runs inside Change and Add before any parameter is built, so the values written
                // to the database are the ones after this step, not the ones the caller set.
                KontoNummer                 = FIMANDatenbank.LaengenPrüfung(KontoNummer, 15);
                BusinessTransactionText     = FIMANDatenbank.LaengenPrüfung(BusinessTransactionText, 250);
                CurrencyCode                = FIMANDatenbank.LaengenPrüfung(CurrencyCode, 250);
                OriginalCurrencyCode        = FIMANDatenbank.LaengenPrüfung(OriginalCurrencyCode, 250);
                VerwendungsZweck0           = FIMANDatenbank.LaengenPrüfung(VerwendungsZweck0, 250);
                Verwendungszweck1           = FIMANDatenbank.LaengenPrüfung(Verwendungszweck1, 250);
                Verwendungszweck2           = FIMANDatenbank.LaengenPrüfung(Verwendungszweck2, 250);
                Verwendungszweck3           = FIMANDatenbank.LaengenPrüfung(Verwendungszweck3, 250);
                Verwendungszweck4           = FIMANDatenbank.LaengenPrüfung(Verwendungszweck4, 250);
                VerwendungsZweck5           = FIMANDatenbank.LaengenPrüfung(VerwendungsZweck5, 250);
                BusinessTransactionCode     = FIMANDatenbank.LaengenPrüfung(BusinessTransactionCode, 250);
                InstitutionReference        = FIMANDatenbank.LaengenPrüfung(InstitutionReference, 250);
                PrimaNoteNumber             = FIMANDatenbank.LaengenPrüfung(PrimaNoteNumber, 250);
                TextKeySupplement           = FIMANDatenbank.LaengenPrüfung(TextKeySupplement, 250);
                TransactionType             = FIMANDatenbank.LaengenPrüfung(TransactionType, 250);
                UeberweisungsName           = FIMANDatenbank.LaengenPrüfung(UeberweisungsName, 250);
                AccountNumber               = FIMANDatenbank.LaengenPrüfung(AccountNumber, 250);
                Bankcode                    = FIMANDatenbank.LaengenPrüfung(Bankcode, 250);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBankingKontoauszug_Stamm_pruefen", ex);
                throw;
            }
        }

        /// <summary>
        /// Runs every string field of the given entry through Helper.Wert_auf_Null_pruefen and
        /// stores the results back into that same object. The passed instance is changed in place
        /// and is also returned, so callers can use either reference.
        /// </summary>
        public static FIMANBankingKontoauszug AuszugPruefen_auf_Null(FIMANBankingKontoauszug auszug)
        {
            // Dates, amounts and NR are left as they are. Only the string fields pass through the
            // helper.
            auszug.KontoNummer                  = Helper.Wert_auf_Null_pruefen(auszug.KontoNummer);
            auszug.BusinessTransactionText      = Helper.Wert_auf_Null_pruefen(auszug.BusinessTransactionText);
            auszug.CurrencyCode                 = Helper.Wert_auf_Null_pruefen(auszug.CurrencyCode);
            auszug.OriginalCurrencyCode         = Helper.Wert_auf_Null_pruefen(auszug.OriginalCurrencyCode);
            auszug.VerwendungsZweck0            = Helper.Wert_auf_Null_pruefen(auszug.VerwendungsZweck0);
            auszug.Verwendungszweck1            = Helper.Wert_auf_Null_pruefen(auszug.Verwendungszweck1);
            auszug.Verwendungszweck2            = Helper.Wert_auf_Null_pruefen(auszug.Verwendungszweck2);
            auszug.Verwendungszweck3            = Helper.Wert_auf_Null_pruefen(auszug.Verwendungszweck3);
            auszug.Verwendungszweck4            = Helper.Wert_auf_Null_pruefen(auszug.Verwendungszweck4);
            auszug.VerwendungsZweck5            = Helper.Wert_auf_Null_pruefen(auszug.VerwendungsZweck5);
            auszug.BusinessTransactionCode      = Helper.Wert_auf_Null_pruefen(auszug.BusinessTransactionCode);
            auszug.InstitutionReference         = Helper.Wert_auf_Null_pruefen(auszug.InstitutionReference);
            auszug.PrimaNoteNumber              = Helper.Wert_auf_Null_pruefen(auszug.PrimaNoteNumber);
            auszug.TextKeySupplement            = Helper.Wert_auf_Null_pruefen(auszug.TextKeySupplement);
            auszug.TransactionType              = Helper.Wert_auf_Null_pruefen(auszug.TransactionType);
            auszug.UeberweisungsName            = Helper.Wert_auf_Null_pruefen(auszug.UeberweisungsName);
            auszug.AccountNumber                = Helper.Wert_auf_Null_pruefen(auszug.AccountNumber);
            auszug.Bankcode                     = Helper.Wert_auf_Null_pruefen(auszug.Bankcode);

            return auszug;
        }
    }
}
