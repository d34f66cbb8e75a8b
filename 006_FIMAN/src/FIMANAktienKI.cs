using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;


/*
*****************************************************************************************************
* zugrunde liegende SQL Tabelle: AktienKI 
*****************************************************************************************************
*/

namespace FIMAN
{
    /// <summary>
    /// One record of the AktienKI table, with a property per column. NR is the key the database
    /// assigns; a value of 0 or less means the record has not been stored or read yet.
    /// </summary>
    public class FIMANAktienKI

    {
         public int NR { get; set; }     
         public string Gesellschaft { get; set; }      
         public int AktieNR { get; set; }     
         public DateTime Pruefungsdatum { get; set; }      
         public double KursschwankungMinus { get; set; }      
         public double KursschwankungPlus { get; set; }      
         public int Zeitraum1 { get; set; }     
         public int Zeitraum2 { get; set; }     
         public int Zeitraum3 { get; set; }     
         public string Befehl1 { get; set; }      
         public string Befehl2 { get; set; }      
         public string Befehl3 { get; set; }      

        /// <summary>
        /// Returns every row sorted by Gesellschaft. An empty table gives an empty list, not null.
        /// </summary>
        public static List<FIMANAktienKI> Liste(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            var StrSQL = "Select * from [AktienKI] order by Gesellschaft ASC";
            DbConnection Conn = FIMANDatenbank.GetConnection(LSQLServer);
            // The connection made here is handed to the overload, which opens it and closes it
            // again in its finally block.
            return Liste(StrSQL, Conn, LMandant, LSQLServer);
        }

        /// <summary>
        /// Opens the connection, runs the query and reads all rows. Any failure is logged and
        /// rethrown, so callers never get a partial list in place of an error.
        /// </summary>
        private static List<FIMANAktienKI> Liste(String LStrSQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            List<FIMANAktienKI> erg = new List<FIMANAktienKI>();
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            bool OK = false;
            try
            {
                // The timeout is set before the connection is opened so that it already applies to
                // the first command.
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                OK = FIMANDatenbank.conOpen(con);
                erg = Auslesen(cmd, LMandant);
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKI:Liste", exc);
                throw;
            }
            finally
            {
                // OK tells conClose whether conOpen actually opened the connection, so a failed
                // open is not closed a second time.
                FIMANDatenbank.conClose(OK, con);
            }
            return erg;
        }

        /// <summary>
        /// Maps every row of the reader to a new object in the order the query returned them.
        /// </summary>
        private static List<FIMANAktienKI> Auslesen(DbCommand cmd, FIMANMandant LMandant)
        {
            List<FIMANAktienKI> erg = new List<FIMANAktienKI>();
            try
            {
                DbDataReader datenleser = cmd.ExecuteReader();
                while (datenleser.Read())
                {
                    FIMANAktienKI bezration = new FIMANAktienKI();
                    bezration.NR = FIMANDatenbank.IntMyDataReader(datenleser, "NR");
                    bezration.Gesellschaft = FIMANDatenbank.StringMyDataReader(datenleser, "Gesellschaft");
                    bezration.AktieNR = FIMANDatenbank.IntMyDataReader(datenleser, "AktieNR");
                    bezration.Pruefungsdatum = FIMANDatenbank.DatetimeMyDataReader(datenleser, "Pruefungsdatum");
                    bezration.KursschwankungMinus = FIMANDatenbank.DoubleMyDataReader(datenleser, "KursschwankungMinus");
                    bezration.KursschwankungPlus = FIMANDatenbank.DoubleMyDataReader(datenleser, "KursschwankungPlus");
                    bezration.Zeitraum1 = FIMANDatenbank.IntMyDataReader(datenleser, "Zeitraum1");
                    bezration.Zeitraum2 = FIMANDatenbank.IntMyDataReader(datenleser, "Zeitraum2");
                    bezration.Zeitraum3 = FIMANDatenbank.IntMyDataReader(datenleser, "Zeitraum3");
                    bezration.Befehl1 = FIMANDatenbank.StringMyDataReader(datenleser, "Befehl1");
                    bezration.Befehl2 = FIMANDatenbank.StringMyDataReader(datenleser, "Befehl2");
                    bezration.Befehl3 = FIMANDatenbank.StringMyDataReader(datenleser, "Befehl3");

                    // Rows whose NR reads as 0 or less are skipped, so every listed record carries
                    // a positive key that Read, Change and Delete can use.
                    if (bezration.NR > 0)
                    {
                        erg.Add(bezration);
                    }
                }
                // The reader is closed only on success; after an exception it is left to the
                // connection close in the caller.
                datenleser.Close();
            }

            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKI:auslesen", exc);
                throw;
            }
            return erg;

        }

        /// <summary>
        /// Deletes the row whose key equals the current NR. The call returns true once committed
        /// and throws on any failure, so false is never returned.
        /// </summary>
        public bool Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool OK = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;
            // The parameter is added as @NR while the statement uses @Nr; the two have to keep
            // naming the same parameter, so a rename must change both.
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, NR));

            DbTransaction trans = null;
            bool OK1=false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                OK1 = FIMANDatenbank.conOpen(con);
                // The delete runs in its own transaction so that an error before Commit can be
                // rolled back.
                trans = con.BeginTransaction();
                cmd.Transaction = trans;
                cmd.CommandText = "Delete from [AktienKI] WHERE NR= @Nr";
                cmd.ExecuteNonQuery();
                trans.Commit();
                OK = true;
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKI:Delete", exc);
                if (trans != null)
                {
                    trans.Rollback();
                }
                OK = false;
                throw;
            }
            finally
            {
                // The connection is closed on every path; after an exception this happens once
                // the rollback is done.
                FIMANDatenbank.conClose(OK1, con);
            }

            return OK;
        }

        /// <summary>
        /// Inserts the current values as a new row. NR is not in the column list because the
        /// database assigns it, and the object's NR stays unchanged afterwards.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string StrSQL = "INSERT INTO [AktienKI] (";
            StrSQL = StrSQL + "Gesellschaft,";
            StrSQL = StrSQL + "AktieNR,";
            StrSQL = StrSQL + "Pruefungsdatum,";
            StrSQL = StrSQL + "KursschwankungMinus,";
            StrSQL = StrSQL + "KursschwankungPlus,";
            StrSQL = StrSQL + "Zeitraum1,";
            StrSQL = StrSQL + "Zeitraum2,";
            StrSQL = StrSQL + "Zeitraum3,";
            StrSQL = StrSQL + "Befehl1,";
            StrSQL = StrSQL + "Befehl2,";
            StrSQL = StrSQL + "Befehl3)";

            //Daten hinzufügen zur Nr
            StrSQL = StrSQL + "Values (@Gesellschaft,";
            StrSQL = StrSQL + "@AktieNR,";
            StrSQL = StrSQL + "@Pruefungsdatum,";
            StrSQL = StrSQL + "@KursschwankungMinus,";
            StrSQL = StrSQL + "@KursschwankungPlus,";
            StrSQL = StrSQL + "@Zeitraum1,";
            StrSQL = StrSQL + "@Zeitraum2,";
            StrSQL = StrSQL + "@Zeitraum3,";
            StrSQL = StrSQL + "@Befehl1,";
            StrSQL = StrSQL + "@Befehl2,";
            StrSQL = StrSQL + "@Befehl3)";
            // Texts are capped to their column lengths before the statement is built, so an
            // overlong value cannot make the insert fail.
            Pruefen(LSQLServer);
            DbConnection Conn = FIMANDatenbank.GetConnection(LSQLServer);

            return Add(StrSQL, Conn, LMandant, LSQLServer);



        }
        /// <summary>
        /// The using block disposes the connection it was given, so that connection cannot be
        /// reused after this call.
        /// </summary>
        private bool Add(String LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool erg = false;
            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);


                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;

                // The order of the parameters follows the VALUES list; keep both in step when
                // adding a column.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Gesellschaft", System.Data.DbType.String, LSQLServer, Gesellschaft));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AktieNR", System.Data.DbType.Int32, LSQLServer, AktieNR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Pruefungsdatum", System.Data.DbType.DateTime, LSQLServer, Pruefungsdatum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KursschwankungMinus", System.Data.DbType.Double, LSQLServer, KursschwankungMinus));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KursschwankungPlus", System.Data.DbType.Double, LSQLServer, KursschwankungPlus));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Zeitraum1", System.Data.DbType.Int32, LSQLServer, Zeitraum1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Zeitraum2", System.Data.DbType.Int32, LSQLServer, Zeitraum2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Zeitraum3", System.Data.DbType.Int32, LSQLServer, Zeitraum3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Befehl1", System.Data.DbType.String, LSQLServer, Befehl1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Befehl2", System.Data.DbType.String, LSQLServer, Befehl2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Befehl3", System.Data.DbType.String, LSQLServer, Befehl3));
                bool OK = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    
                    // ExecuteNonQuery runs only after the open; if the open throws, OK stays false
                    // and conClose leaves the connection alone.
                    OK = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    erg = true;


                }
                catch (Exception exc)
                {
                    erg = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKI:Add", exc);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(OK, con);
                }

            }
            return erg;
        }

        /// <summary>
        /// Caps Gesellschaft and the three Befehl texts at 250 characters, the length the table
        /// allows, and writes the result back into the properties.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            try
            {
                Gesellschaft = FIMANDatenbank.LaengenPrüfung(Gesellschaft, 250);
                Befehl1 = FIMANDatenbank.LaengenPrüfung(Befehl1, 250);
                Befehl2 = FIMANDatenbank.LaengenPrüfung(Befehl2, 250);
                Befehl3 = FIMANDatenbank.LaengenPrüfung(Befehl3, 250);
               
            }
            catch (Exception exc)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKI:pruefen", exc);
                throw;
            }
        }

        /// <summary>
        /// Writes all columns back to the row with the current NR. When NR is 0 or less nothing is
        /// sent and false is returned; a failing update throws.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string StrSQL =
             " Update [AktienKI] set ";
            StrSQL = StrSQL + "Gesellschaft               = @Gesellschaft         ,";
            StrSQL = StrSQL + "AktieNR                    = @AktieNR              ,";
            StrSQL = StrSQL + "Pruefungsdatum             = @Pruefungsdatum       ,";
            StrSQL = StrSQL + "KursschwankungMinus        = @KursschwankungMinus  ,";
            StrSQL = StrSQL + "KursschwankungPlus         = @KursschwankungPlus   ,";
            StrSQL = StrSQL + "Zeitraum1                  = @Zeitraum1            ,";
            StrSQL = StrSQL + "Zeitraum2                  = @Zeitraum2            ,";
            StrSQL = StrSQL + "Zeitraum3                  = @Zeitraum3            ,";
            StrSQL = StrSQL + "Befehl1                    = @Befehl1              ,";
            StrSQL = StrSQL + "Befehl2                    = @Befehl2              ,";
            // The last SET entry has no trailing comma, and the string carries the space in front
            // of WHERE.
            StrSQL = StrSQL + "Befehl3                    = @Befehl3               ";
            StrSQL = StrSQL + "WHERE NR                   = @NR ";
            bool erg = false;
            // The lengths are capped before the NR check, so the properties are trimmed even when
            // no update follows.
            Pruefen(LSQLServer);

            if (NR > 0)
            {
                DbConnection Conn = FIMANDatenbank.GetConnection(LSQLServer);
                erg = Change(StrSQL, Conn, LMandant, LSQLServer);
            }
            return erg;
        }

        private bool Change(String LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool erg = false;
            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);


                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Gesellschaft", System.Data.DbType.String, LSQLServer, Gesellschaft));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AktieNR", System.Data.DbType.Int32, LSQLServer, AktieNR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Pruefungsdatum", System.Data.DbType.DateTime, LSQLServer, Pruefungsdatum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KursschwankungMinus", System.Data.DbType.Double, LSQLServer, KursschwankungMinus));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KursschwankungPlus", System.Data.DbType.Double, LSQLServer, KursschwankungPlus));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Zeitraum1", System.Data.DbType.Int32, LSQLServer, Zeitraum1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Zeitraum2", System.Data.DbType.Int32, LSQLServer, Zeitraum2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Zeitraum3", System.Data.DbType.Int32, LSQLServer, Zeitraum3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Befehl1", System.Data.DbType.String, LSQLServer, Befehl1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Befehl2", System.Data.DbType.String, LSQLServer, Befehl2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Befehl3", System.Data.DbType.String, LSQLServer, Befehl3));
                // @NR is only used in the WHERE clause and selects the single row being changed.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, NR));

                bool OK = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    
                    OK = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    erg = true;


                }
                catch (Exception exc)
                {
                    erg = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKI:Change", exc);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(OK, con);
                }

            }
            return erg;
        }

        /// <summary>
        /// Loads the row with key SuchID into this object. It returns false and leaves the
        /// properties untouched when no row matches.
        /// </summary>
        public bool Read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool erg = false;
            string StrSQL = "";

        
            // The ORDER BY has no effect here, since NR selects at most one row.
            StrSQL = "Select * from [AktienKI] WHERE NR=@nr order by Gesellschaft ASC";
           
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;

            bool OK1=false;
            
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = StrSQL;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Nr", System.Data.DbType.Int32, LSQLServer, SuchID));
                OK1 = FIMANDatenbank.conOpen(con);
                erg = this.Auslesen(cmd);

            }
            catch (Exception exc)
            {

                erg = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKI:Read", exc);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(OK1, con);
            }
            return erg;
        }

        /// <summary>
        /// Copies every returned row into this object's properties; if several rows came back, the
        /// last one wins. It returns true only when at least one row was read.
        /// </summary>
        private bool Auslesen(DbCommand cmd)
        {
            bool erg = false;
            try
            {
                DbDataReader datenleser = cmd.ExecuteReader();
                while (datenleser.Read())
                {

                    NR = FIMANDatenbank.IntMyDataReader(datenleser, "NR");
                    Gesellschaft = FIMANDatenbank.StringMyDataReader(datenleser, "Gesellschaft");
                    AktieNR = FIMANDatenbank.IntMyDataReader(datenleser, "AktieNR");
                    Pruefungsdatum = FIMANDatenbank.DatetimeMyDataReader(datenleser, "Pruefungsdatum");
                    KursschwankungMinus = FIMANDatenbank.DoubleMyDataReader(datenleser, "KursschwankungMinus");
                    KursschwankungPlus = FIMANDatenbank.DoubleMyDataReader(datenleser, "KursschwankungPlus");
                    Zeitraum1 = FIMANDatenbank.IntMyDataReader(datenleser, "Zeitraum1");
                    Zeitraum2 = FIMANDatenbank.IntMyDataReader(datenleser, "Zeitraum2");
                    Zeitraum3 = FIMANDatenbank.IntMyDataReader(datenleser, "Zeitraum3");
                    Befehl1 = FIMANDatenbank.StringMyDataReader(datenleser, "Befehl1");
                    Befehl2 = FIMANDatenbank.StringMyDataReader(datenleser, "Befehl2");
                    Befehl3 = FIMANDatenbank.StringMyDataReader(datenleser, "Befehl3");

                    erg = true;

                }

            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKI:Auslesen", exc);
                erg = false;
                throw;
            }
            return erg;

        }


    }

}
