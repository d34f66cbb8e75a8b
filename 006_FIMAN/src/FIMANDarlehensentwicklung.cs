using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using System.Data.SqlServerCe;
using System.Windows.Forms;
using System.Data.Common;
using System.Net.Http;
using System.Management;


namespace FIMAN
{
    /// <summary>
    /// One loan record per year in the [Darlehensentwicklung] table, with its own SQL for insert,
    /// update, read, list, existence check and delete.
    /// </summary>
    public class FIMANDarlehensentwicklung
    {
        public long Nr { get; set; }
        public string Jahr { get; set; }
        public string Darlehensgeber { get; set; }
        public string Bemerkung { get; set; }
        /// <summary>
        /// Column limits used by Pruefen; Jahr, Konto and Waehrung use the literals 4, 15 and 3
        /// there instead.
        /// </summary>
        public const int Laenge_Darlehensgeber = 255;
        public const int Laenge_Bemerkung = 255;
        public string Konto { get; set; }
        public string Waehrung { get; set; }
        public double Darlehen { get; set; }
        public bool Schaetzwert { get; set; }

        private bool Add(string LStr_SQL, System.Data.Common.DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool blnOK = false;
            // Disposing con here means the connection passed in cannot be reused by the caller
            // after Add returns.
            using (con)    //Datenbankverbindung immer schließen, wenn using Block verlassen wird.
            {
                DbCommand dbComand = FIMANDatenbank.Command(LSQLServer);
                dbComand.CommandText = LStr_SQL;
                dbComand.Connection = con;

                dbComand.Parameters.Add(FIMANDatenbank.Parameter("@Jahr", System.Data.DbType.String, LSQLServer, Jahr));
                dbComand.Parameters.Add(FIMANDatenbank.Parameter("@Darlehensgeber", System.Data.DbType.String, LSQLServer, Darlehensgeber));
                dbComand.Parameters.Add(FIMANDatenbank.Parameter("@Bemerkung", System.Data.DbType.String, LSQLServer, Bemerkung));
                dbComand.Parameters.Add(FIMANDatenbank.Parameter("@Konto", System.Data.DbType.String, LSQLServer, Konto));
                dbComand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String, LSQLServer, Waehrung));
                dbComand.Parameters.Add(FIMANDatenbank.Parameter("@Darlehen", System.Data.DbType.Double, LSQLServer, Darlehen));
                // The bool is sent as Int32, and Auslesen turns the stored integer back with
                // Convert.ToBoolean, so any non-zero value reads as true.
                dbComand.Parameters.Add(FIMANDatenbank.Parameter("@Schaetzwert", System.Data.DbType.Int32, LSQLServer, Schaetzwert));
                bool blnDatenbankOffen = false;
                try
                {
                    // The timeout is set before opening so the Mandant setting applies to this
                    // command.
                    FIMANDatenbank.GetTimeout(dbComand, LMandant);
                    blnDatenbankOffen = FIMANDatenbank.conOpen(con);
                    dbComand.ExecuteNonQuery();
                    blnOK = true;
                }
                catch (Exception ex)
                {
                    // The exception is rethrown, so callers never see false from here; a failure
                    // always surfaces as an exception after logging.
                    blnOK = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANDarlehensentwicklung:Add", ex);
                    throw;
                }
                finally
                {
                    // conClose gets the flag so it only closes a connection that conOpen reported
                    // as opened here.
                    FIMANDatenbank.conClose(blnDatenbankOffen, con);
                }
            }
            return blnOK;
        }

        /// <summary>
        /// Builds the INSERT without NR, so the number comes from the database and this object's Nr
        /// is not updated after saving.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "INSERT INTO [Darlehensentwicklung] (";
            LStr_SQL += "Jahr,";
            LStr_SQL += "Darlehensgeber,";
            LStr_SQL += "Bemerkung,";
            LStr_SQL += "Konto,";
            LStr_SQL += "Waehrung,";
            LStr_SQL += "Darlehen,";
            LStr_SQL += "Schaetzwert)";


            // There is no space between ")" and "Values"; the statement relies on the parser
            // accepting that.
            LStr_SQL += "Values (@Jahr,";
            LStr_SQL += "@Darlehensgeber,";
            LStr_SQL += "@Bemerkung,";
            LStr_SQL += "@Konto,";
            LStr_SQL += "@Waehrung,";
            LStr_SQL += "@Darlehen,";
            LStr_SQL += "@Schaetzwert)";
            
            // Längen prüfen
            Pruefen(LSQLServer);
            // die Datenbankverbindung holen
            System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Add(LStr_SQL, con, LMandant, LSQLServer);
        }
        /// <summary>
        /// Returns true when at least one row has NR equal to nrWeb; it reads nothing into an
        /// object.
        /// </summary>
        public static bool ListeAuslesen(int nrWeb, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool bln_Aendern = false;
            string LStr_SQL = "";
            // SQL Datenbankkommando
            LStr_SQL = "select * from [Darlehensentwicklung] where NR=@Nr";
            System.Data.Common.DbCommand dbComand = FIMANDatenbank.Command(LSQLServer);
            System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            dbComand.Connection = con;
            bool blndatenbankOffen = false;
            try
            {
                FIMANDatenbank.GetTimeout(dbComand, LMandant);
                dbComand.CommandText = LStr_SQL;
                // The number is sent as Int32, so values above Int32.MaxValue do not fit this
                // parameter type.
                dbComand.Parameters.Add(FIMANDatenbank.Parameter("@Nr", System.Data.DbType.Int32, LSQLServer, nrWeb));

                // Datenbank öffenen 
                blndatenbankOffen = FIMANDatenbank.conOpen(con);
                // und den Datenleser holen.
                System.Data.Common.DbDataReader myDataReader = dbComand.ExecuteReader();
                // The loop only consumes rows; any row at all sets the result to true.
                while (myDataReader.Read())
                {
                    bln_Aendern = true;
                }
            }
            catch (Exception ex)
            {
                bln_Aendern = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDarlehensentwicklung:DownloadlisteAuslesen", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blndatenbankOffen, con);
            }
            return bln_Aendern;
        }
       


        // die Liste anhand von SQL holen
        private static List<FIMANDarlehensentwicklung> Liste(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            List<FIMANDarlehensentwicklung> LFIMANDarlehensentwicklungListe = new List<FIMANDarlehensentwicklung>();

            DbCommand dbComand = FIMANDatenbank.Command(LSQLServer);
            dbComand.Connection = con;
            bool blnDatenbankOffen = false;
            try
            {
                FIMANDatenbank.GetTimeout(dbComand, LMandant);
                dbComand.CommandText = LStr_SQL;
                // Datenbank öffenen 
                blnDatenbankOffen = FIMANDatenbank.conOpen(con);
                // und den Datenleser holen.
                DbDataReader myDataReader = dbComand.ExecuteReader();
                // und die Daten auslesen.
                while (myDataReader.Read())
                {
                    FIMANDarlehensentwicklung LFIMANDarlehensentwicklung = new FIMANDarlehensentwicklung();
                    // Auslesen either returns true or throws, so in practice every row read is
                    // added.
                    if (LFIMANDarlehensentwicklung.Auslesen(myDataReader))
                    {
                        LFIMANDarlehensentwicklungListe.Add(LFIMANDarlehensentwicklung);
                    }
                }
            }
            catch (Exception ex)
            {
                // Only the message is logged here, not the full exception as in the other methods.
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDarlehensentwicklung:Liste", ex.Message);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blnDatenbankOffen, con);
            }
            return LFIMANDarlehensentwicklungListe;
        }


        // Liste der FIMANDarlehensentwicklung holen
        public static List<FIMANDarlehensentwicklung> Liste( SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANDarlehensentwicklung> LFIMANDarlehensentwicklungListe = new List<FIMANDarlehensentwicklung>();
 
            // Sorts by Jahr, a text column, which orders correctly only while every year has the
            // same number of digits.
            string LStr_SQL = "select * from [Darlehensentwicklung] order by Jahr";
            System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Liste(LStr_SQL, con, LMandant, LSQLServer);
        }

        // die Daten des Datenreaders lesen
        private bool Auslesen(System.Data.Common.DbDataReader myDataReader)
        {
            bool blnOK = false;
            try
            {
                Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                Jahr = FIMANDatenbank.StringMyDataReader(myDataReader, "Jahr");
                Darlehensgeber = FIMANDatenbank.StringMyDataReader(myDataReader, "Darlehensgeber");
                Bemerkung = FIMANDatenbank.StringMyDataReader(myDataReader, "Bemerkung");
                Konto = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto");
                Darlehen = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Darlehen");
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                Schaetzwert = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "Schaetzwert"));
                blnOK = true;
            }
            catch (Exception ex)
            {
                blnOK = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDarlehensentwicklung:Auslesen", ex.Message);
                throw;
            }
            return blnOK;
        }


        public bool Read(long LLon_ID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // The parameter name @nr must match the one added to the list below.
            string LStr_SQL = "Select * from [Darlehensentwicklung] WHERE  NR      =@nr ";

            bool blnOK = false;
            try
            {
                // Without a database nothing is read, and the method returns false without
                // touching the properties.
                if (LSQLServer.SQLDatenbankFormat != DatenbankFormat.keineDatenbank_0)
                {

                    // die Datenbankverbindung holen
                    System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    System.Collections.Generic.List<DbParameter> LParameterListe = new System.Collections.Generic.List<DbParameter>();
                    LParameterListe.Add(FIMANDatenbank.Parameter("@nr", System.Data.DbType.Int32, LSQLServer, LLon_ID));

                    blnOK = Read(LStr_SQL, LParameterListe, con, LMandant, LSQLServer);
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDarlehensentwicklung:Read", ex);
                throw;
            }
            return blnOK;
        }

     

        /// <summary>
        /// Parameters are copied into new ones built by FIMANDatenbank.Parameter, so the caller's
        /// list can come from any provider.
        /// </summary>
        public bool Read(string LStr_SQL, List<DbParameter> ParameterListe, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool blnOK = false;
            bool blnDatenbankOffen = false;
            try
            {
                System.Data.Common.DbCommand dbComand = FIMANDatenbank.Command(LSQLServer);
                dbComand.Connection = con;
                dbComand.CommandText = LStr_SQL;
                FIMANDatenbank.GetTimeout(dbComand, LMandant);
                foreach (DbParameter Param in ParameterListe)
                {
                    dbComand.Parameters.Add(FIMANDatenbank.Parameter(Param.ParameterName, Param.DbType, LSQLServer, Param.Value));
                }

                // Datenbank öffenen 
                blnDatenbankOffen = FIMANDatenbank.conOpen(con);
                // und den Datenleser holen.
                System.Data.Common.DbDataReader myDataReader = dbComand.ExecuteReader();
                // With several matching rows the last one wins; with none the properties stay
                // unchanged and false is returned.
                while (myDataReader.Read())
                {
                    blnOK = Auslesen(myDataReader);
                }
            }
            catch (Exception ex)
            {
                blnOK = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDarlehensentwicklung:Read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blnDatenbankOffen, con);
            }
            return blnOK;
        }
        /// <summary>
        /// Each text is passed through LaengenPrüfung with its column limit and the result written
        /// back, so saving can change the object's own values.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            try
            {
                // Jahr is limited to 4 characters, e.g. "2024".
                Jahr = FIMANDatenbank.LaengenPrüfung(Jahr, 4);
                Darlehensgeber = FIMANDatenbank.LaengenPrüfung(Darlehensgeber, Laenge_Darlehensgeber);
                Bemerkung = FIMANDatenbank.LaengenPrüfung(Bemerkung, Laenge_Bemerkung);
                Konto = FIMANDatenbank.LaengenPrüfung(Konto, 15);
                // Waehrung is limited to 3 characters, as in a currency code such as "EUR".
                Waehrung = FIMANDatenbank.LaengenPrüfung(Waehrung, 3);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDarlehensentwicklung:Pruefen", ex);
                throw;
            }
        }
        private bool Change(string LStr_SQL, System.Data.Common.DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool blnOK = false;
            using (con)    //Datenbankverbindung immer schließen, wenn using Block verlassen wird.
            {
                DbCommand dbComand = FIMANDatenbank.Command(LSQLServer);
                dbComand.CommandText = LStr_SQL;
                dbComand.Connection = con;

                dbComand.Parameters.Add(FIMANDatenbank.Parameter("@Jahr", System.Data.DbType.String, LSQLServer, Jahr));
                dbComand.Parameters.Add(FIMANDatenbank.Parameter("@Darlehensgeber", System.Data.DbType.String, LSQLServer, Darlehensgeber));
                dbComand.Parameters.Add(FIMANDatenbank.Parameter("@Bemerkung", System.Data.DbType.String, LSQLServer, Bemerkung));
                dbComand.Parameters.Add(FIMANDatenbank.Parameter("@Konto", System.Data.DbType.String, LSQLServer, Konto));
                dbComand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String, LSQLServer, Waehrung));
                dbComand.Parameters.Add(FIMANDatenbank.Parameter("@Darlehen", System.Data.DbType.Double, LSQLServer, Darlehen));
                dbComand.Parameters.Add(FIMANDatenbank.Parameter("@Schaetzwert", System.Data.DbType.Int32, LSQLServer, Schaetzwert));
                // The SQL uses @Nr while this parameter is named @NR; the match relies on the
                // provider treating parameter names without regard to case.
                dbComand.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, Nr));
                                 
                bool blnDatenbankOffen = false;
                try
                {
                    FIMANDatenbank.GetTimeout(dbComand, LMandant);
                    blnDatenbankOffen = FIMANDatenbank.conOpen(con);
                    dbComand.ExecuteNonQuery();
                    blnOK = true;
                }
                catch (Exception ex)
                {
                    blnOK = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANDarlehensentwicklung:Change", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(blnDatenbankOffen, con);
                }
            }
            return blnOK;
        }
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = " Update [Darlehensentwicklung] set ";
            LStr_SQL += "Jahr           = @Jahr,";
            LStr_SQL += "Darlehensgeber = @Darlehensgeber,";
            LStr_SQL += "Bemerkung      = @Bemerkung,";
            LStr_SQL += "Konto          = @Konto,";
            LStr_SQL += "Waehrung       = @Waehrung,";
            LStr_SQL += "Darlehen       = @Darlehen,";
            LStr_SQL += "Schaetzwert    = @Schaetzwert ";
            LStr_SQL += "WHERE NR       = @Nr ";
            
            // Längen prüfen
            bool blnOK = false;
            // Lengths are checked even when Nr is not positive, so properties may be changed
            // although no update runs.
            Pruefen(LSQLServer);
            // Nr of 0 or below means the record was never read from the table, so nothing is
            // updated and false is returned.
            if (Nr > 0)
            {
                // die Sqlverbindung holen
                System.Data.Common.DbConnection connSQL = FIMANDatenbank.GetConnection(LSQLServer);
                blnOK = Change(LStr_SQL, connSQL, LMandant, LSQLServer);
            }
            return blnOK;
        }


        public static bool Delete(long LLon_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool blnOK = false;
            try
            {
           
                // The number is put into the SQL text directly; being a long, it can only add
                // digits and a minus sign.
                blnOK = FIMANDatenbank.Datenbank_Befehl( "Delete from [Darlehensentwicklung] where NR=" + LLon_Nr.ToString(), LSQLServer, LMandant); 
                   
                
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDarlehensentwicklung:Delete", ex);
                throw;
            }
            return blnOK;
        }
    }
}
