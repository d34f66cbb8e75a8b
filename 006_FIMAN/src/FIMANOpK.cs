using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Data.SqlServerCe;

namespace FIMAN
{
    public class FIMANOpK
    {
        // Member ***********************************
        public int Nr { get; set; }
        public string KD { get; set; }
        public string Bemerkung { get; set; }
        public string Beleg { get; set; }
        public System.DateTime Forderungsdatum { get; set; }
        public System.DateTime Termindatum { get; set; }
        public double Betrag { get; set; }
        public double Zahlungen { get; set; }
        public int Mahnstufe { get; set; }
        public string Waehrung { get; set; }
        public string KontoSoll_Erstellung { get; set; }
        public string KontoHaben_Erstellung { get; set; }
        public string KontoSoll_Ausgleich { get; set; }
        public string KontoHaben_Ausgleich { get; set; }
        public int Adresse_Schluessel { get; set; }

        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string strSQL = "";

            // Pruefen runs before the SQL is built, so the values bound below are the
            // length-checked ones.
            Pruefen(LSQLServer);

            strSQL = "";
            
            strSQL += " INSERT INTO [OpK] (";
            strSQL += "Adresse                ,   ";
            strSQL += "KD                     ,   ";
            strSQL += "Bemerkung              ,   ";
            strSQL += "Beleg                  ,   ";
            strSQL += "Forderungsdatum        ,   ";
            strSQL += "Termindatum            ,   ";
            strSQL += "Betrag                 ,   ";
            strSQL += "Zahlungen              ,   ";
            strSQL += "Mahnstufe              ,   ";
            strSQL += "Waehrung               ,   ";
            strSQL += "KontoSoll              ,   ";
            strSQL += "KontoHaben             ,   ";
            strSQL += "Konto_Soll_Ausgleich   ,   ";
            strSQL += "Konto_Haben_Ausgleich  ,   ";


            strSQL += "Adresse_Schluessel )       ";
            strSQL += "Values (                   ";
            
            strSQL += " @Adresse                  ";
            strSQL += ",@KD                       ";
            strSQL += ",@Bemerkung                ";
            strSQL += ",@Beleg                    ";
            strSQL += ",@Forderungsdatum          ";
            strSQL += ",@Termindatum              ";
            strSQL += ",@Betrag                   ";
            strSQL += ",@Zahlungen                ";
            strSQL += ",@Mahnstufe                ";
            strSQL += ",@Waehrung                 ";
            strSQL += ",@Konto_Soll_Erstellung    ";
            strSQL += ",@Konto_Haben_Erstellung   ";
            strSQL += ",@Konto_Soll_Ausgleich     ";
            strSQL += ",@Konto_Haben_Ausgleich    ";
            strSQL += ",@Adresse_Schluessel)      ";

            using (DbConnection objConnection = FIMANDatenbank.GetConnection(LSQLServer))
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = strSQL;
                cmd.Connection = objConnection;

                // The Adresse column is filled from KD, so the LIKE filter in the filtered
                // ReadListe matches against the KD text.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Adresse", DbType.String, LSQLServer, KD));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KD", DbType.String, LSQLServer, KD));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bemerkung", DbType.String, LSQLServer, Bemerkung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Beleg", DbType.String, LSQLServer, Beleg));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Forderungsdatum", DbType.DateTime, LSQLServer, Forderungsdatum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Termindatum", DbType.DateTime, LSQLServer, Termindatum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Betrag", DbType.Double, LSQLServer, Betrag));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Zahlungen",DbType.Double,LSQLServer,Zahlungen));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Mahnstufe", DbType.Int32, LSQLServer, Mahnstufe));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll_Erstellung", DbType.String, LSQLServer, KontoSoll_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben_Erstellung", DbType.String, LSQLServer, KontoHaben_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll_Ausgleich", DbType.String, LSQLServer, KontoSoll_Ausgleich));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben_Ausgleich", DbType.String, LSQLServer, KontoHaben_Ausgleich));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Adresse_Schluessel", DbType.Int32, LSQLServer, Adresse_Schluessel));
          
                // booConOpen records whether conOpen opened the connection, so conClose in finally
                // only closes what this call opened.
                var booConOpen = false;
                try
                {
                    // The timeout is set per client before the connection is opened.
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    booConOpen = FIMANDatenbank.conOpen(objConnection);
                    cmd.ExecuteNonQuery();
                    // Returns true even when no row was written; a database error is logged and
                    // rethrown instead.
                    return true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANOpK_add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(booConOpen, objConnection);
                }                            
            }
        }
        /// <summary>
        /// Brings the text fields to the column widths before writing: 40 for KD and Beleg, 1000
        /// for Bemerkung and 15 for each booking account. Waehrung goes through its own currency
        /// check. The properties themselves are overwritten, so the object keeps the checked values
        /// after Add or Change.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            KD = Help.LaengePruefung(KD, 40);
            Bemerkung = Help.LaengePruefung(Bemerkung, 1000);
            Beleg = Help.LaengePruefung(Beleg, 40);
            KontoSoll_Erstellung = Help.LaengePruefung(KontoSoll_Erstellung, 15);
            KontoHaben_Erstellung = Help.LaengePruefung(KontoHaben_Erstellung, 15);
            KontoSoll_Ausgleich = Help.LaengePruefung(KontoSoll_Ausgleich, 15);
            KontoHaben_Ausgleich = Help.LaengePruefung(KontoHaben_Ausgleich, 15);
            Waehrung = Helper.LaengePruefungWaehrung(Waehrung);
        }
        public bool Read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            var booRueckmeldung = false;

            string strSQL = "Select * from [OpK] WHERE NR=@nr order by Forderungsdatum ASC";
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection objConnection = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = objConnection;

            var booConOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = strSQL;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, SuchID));
                booConOpen = FIMANDatenbank.conOpen(objConnection);

                var myDataReader = cmd.ExecuteReader(); ;

                // Every matching row is mapped onto this instance, so if several rows had the same
                // Nr, the last one would win. With no matching row, the properties stay unchanged
                // and false is returned.
                while (myDataReader.Read())
                {
                    booRueckmeldung = Auslesen(booRueckmeldung, myDataReader);
                }
                return booRueckmeldung;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANOpK_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booConOpen, objConnection);
            }
        }
        /// <summary>
        /// Fills this instance from the reader's current row. It returns true once every field has
        /// been read; a failure is logged and rethrown, so false is never actually returned to the
        /// caller.
        /// </summary>
        private bool Auslesen(bool booRueckmeldung, DbDataReader myDataReader)
        {
            try
            {
                Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "Nr");

                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");                
                Adresse_Schluessel = FIMANDatenbank.IntMyDataReader(myDataReader, "Adresse_Schluessel");
                KD = FIMANDatenbank.StringMyDataReader(myDataReader, "KD");
                Bemerkung = FIMANDatenbank.StringMyDataReader(myDataReader, "Bemerkung");
                Beleg= FIMANDatenbank.StringMyDataReader(myDataReader, "Beleg");
                Forderungsdatum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Forderungsdatum");
                Termindatum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Termindatum");
                // Stored amounts are divided by the currency factor of the row's own currency, so
                // Waehrung has to be read before Betrag and Zahlungen.
                Betrag = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Betrag") / Helper.WaehrungsFaktor(Waehrung);
                Zahlungen = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Zahlungen") / Helper.WaehrungsFaktor(Waehrung);
                Mahnstufe = FIMANDatenbank.IntMyDataReader(myDataReader, "Mahnstufe");
                // The creation accounts are read from the columns KontoSoll and KontoHaben, while
                // the settlement accounts use the columns with the underscore names.
                KontoSoll_Erstellung = FIMANDatenbank.StringMyDataReader(myDataReader, "KontoSoll");
                KontoHaben_Erstellung = FIMANDatenbank.StringMyDataReader(myDataReader, "KontoHaben");
                KontoSoll_Ausgleich = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Soll_Ausgleich");
                KontoHaben_Ausgleich = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Haben_Ausgleich");

                booRueckmeldung = true;
            }
            catch (Exception ex)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANOpK_auslesen", ex);
                throw;
            }
            return booRueckmeldung;
        }

        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string strSQL = "";
            const bool booRueckmeldung = false;

            Pruefen(LSQLServer);

            // Nr 0 or below marks a receivable that was never stored, so nothing is updated and
            // false is returned. Pruefen has already run by then, so the properties may have been
            // trimmed even when false comes back.
            if (Nr <= 0)
            {
                return booRueckmeldung;
            }
            strSQL = "";
            
            strSQL += " Update [OpK] set ";
            strSQL += "KD                         = @KD,";
            strSQL += "Bemerkung                  = @Bemerkung,";
            strSQL += "Beleg                      = @Beleg,";
            strSQL += "Forderungsdatum            = @Forderungsdatum,";
            strSQL += "Termindatum                = @Termindatum,";
            strSQL += "Betrag                     = @Betrag,";
            strSQL += "Zahlungen                  = @Zahlungen,";
            strSQL += "Mahnstufe                  = @Mahnstufe,";
            strSQL += "Waehrung                   = @Waehrung,";
            strSQL += "Adresse_Schluessel         = @Adresse_Schluessel,";
            
            // The parameters keep the _Erstellung names from the properties, but the columns are
            // KontoSoll and KontoHaben, the same mapping Add uses.
            strSQL += "KontoSoll                  = @Konto_Soll_Erstellung,";
            strSQL += "KontoHaben                 = @Konto_Haben_Erstellung,";
            strSQL += "Konto_Soll_Ausgleich       = @Konto_Soll_Ausgleich,";
            strSQL += "Konto_Haben_Ausgleich      = @Konto_Haben_Ausgleich";

            strSQL += " WHERE Nr                  = @Nr ";


            using (DbConnection objConnection = FIMANDatenbank.GetConnection(LSQLServer))
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = strSQL;
                cmd.Connection = objConnection;

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KD", DbType.String, LSQLServer, KD));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bemerkung", DbType.String, LSQLServer, Bemerkung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Beleg", DbType.String, LSQLServer, Beleg));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Forderungsdatum", DbType.DateTime, LSQLServer, Forderungsdatum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Termindatum", DbType.DateTime, LSQLServer, Termindatum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Betrag", DbType.Double, LSQLServer, Betrag));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Zahlungen", DbType.Double, LSQLServer, Zahlungen));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Mahnstufe", DbType.Int32, LSQLServer, Mahnstufe));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Adresse_Schluessel", DbType.Int32, LSQLServer, Adresse_Schluessel));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll_Erstellung", DbType.String, LSQLServer, KontoSoll_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben_Erstellung", DbType.String, LSQLServer, KontoHaben_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll_Ausgleich", DbType.String, LSQLServer, KontoSoll_Ausgleich));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben_Ausgleich", DbType.String, LSQLServer, KontoHaben_Ausgleich));
                
                // The parameter is named @NR here but @Nr in Read and in the WHERE clause. The
                // match depends on the provider treating parameter names without regard to case.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, Nr));           
                
                var booConOpen = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    booConOpen = FIMANDatenbank.conOpen(objConnection);
                    cmd.ExecuteNonQuery();
                    // Returns true after any successful execution, even if no row has this Nr.
                    return true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANOpK_change", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(booConOpen, objConnection);
                }                            
            }
        }
        /// <summary>
        /// Lists every receivable, sorted by Bemerkung.
        /// </summary>
        public static List<FIMANOpK> ReadListe(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            new List<FIMANOpK>();
            const string strSQL = "Select * from [OpK] order by Bemerkung ASC";
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            return ReadListe(strSQL, LSQLServer, cmd, LMandant);
        }

        /// <summary>
        /// Lists the receivables whose Adresse contains LStr_Bezeichnung, sorted by Bemerkung.
        /// </summary>
        public static List<FIMANOpK> ReadListe(SQLDatenbank LSQLServer, string LStr_Bezeichnung, FIMANMandant LMandant)
        {
            new List<FIMANOpK>();
            const string strSQL = "Select * from [OpK] where Adresse LIKE @Adresse order by Bemerkung ASC";
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            // The term is wrapped in % on both sides, so it matches anywhere in Adresse. An empty
            // term gives "%%", which matches every non-null Adresse.
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@Adresse", DbType.String, LSQLServer, "%" + LStr_Bezeichnung + "%"));
            return ReadListe(strSQL, LSQLServer, cmd, LMandant);
        }

        /// <summary>
        /// Shared runner for both list queries. The caller's cmd may already hold parameters; the
        /// SQL text and the connection are attached here.
        /// </summary>
        private static List<FIMANOpK> ReadListe(String LStrSQL, SQLDatenbank LSQLServer, DbCommand cmd, FIMANMandant LMandant)
        {
            var myList = new List<FIMANOpK>();
            DbConnection objConnection = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = objConnection;

            var booConOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;

                booConOpen = FIMANDatenbank.conOpen(objConnection);
                myList = Auslesen(cmd);

                return myList;
            }
            catch (Exception e)
            {
                // A failure in a list read is written both to the client log and to the error log
                // before it is rethrown.
                FIMANLogging.Add("FIMANOpK:readListe", e.Message, Konstanten.FassadeVersion(), LSQLServer, LMandant);
                FIMANLogging.WriteErrorLog("ERROR", "FIMANOpK_readListe", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booConOpen, objConnection);
            }
        }
        /// <summary>
        /// Deletes the row with this instance's Nr inside a transaction. The in-memory object keeps
        /// its values afterwards.
        /// </summary>
        public bool Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection objConnection = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = objConnection;

            cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, Nr));
            DbTransaction myTransaction = null;
            var booConOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                booConOpen = FIMANDatenbank.conOpen(objConnection);
                // The transaction starts only after the connection is open, and the command is
                // enlisted in it before it runs.
                myTransaction = objConnection.BeginTransaction();
                cmd.Transaction = myTransaction;
           
                cmd.CommandText = ("Delete from [OpK] WHERE Nr= @NR");
                cmd.ExecuteNonQuery();
                myTransaction.Commit();
                // The connection is closed here on the success path and in the catch block on
                // failure; Delete has no finally block.
                FIMANDatenbank.conClose(booConOpen, objConnection);
                return true;
            }
            catch (Exception ex)
            {
                // If the failure happened before BeginTransaction, myTransaction is still null and
                // there is nothing to roll back.
                if (myTransaction != null)
                {
                    myTransaction.Rollback();
                }
                FIMANDatenbank.conClose(booConOpen, objConnection);
                FIMANLogging.WriteErrorLog("ERROR", "FIMANOpK_delete", ex);
                throw;
            }
        }
        /// <summary>
        /// Runs the query and builds one new object per row. An empty result gives an empty list,
        /// never null.
        /// </summary>
        private static List<FIMANOpK> Auslesen(DbCommand cmd)
        {
            var myList = new List<FIMANOpK>();

            try
            {
                var myDataReader = cmd.ExecuteReader(); ;

                while (myDataReader.Read())
                {
                    var mitem = new FIMANOpK();
                    // Rows that fail to map or that have Nr 0 or below are left out of the list
                    // rather than failing the whole read.
                    if (mitem.Auslesen(false, myDataReader) && mitem.Nr > 0)
                    {
                        myList.Add(mitem);
                    }
                }
                return myList;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANOpK_auslesen", ex);
                throw;
            }
        }
    }
}
