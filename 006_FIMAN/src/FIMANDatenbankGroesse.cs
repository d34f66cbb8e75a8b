using System;
using System.Collections.Generic;

namespace FIMAN
{
    public class FIMANDatenbankGroesse
    {
        public Int64 NR { get; set; }
        public Int16 fileid { get; set; }
        public Int16 groupid { get; set; }
        public int size { get; set; }
        public int maxsize { get; set; }
        public int growth { get; set; }
        public int status { get; set; }
        public int perf { get; set; }
        public string name { get; set; }
        public string filename { get; set; }


        /// <summary>
        /// Reads every row of sysfiles over the given connection and closes it again only if this
        /// method opened it.
        /// </summary>
        private static List<FIMANDatenbankGroesse> Liste(System.Data.Common.DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            List<FIMANDatenbankGroesse> myFIMANDatenbankGroesses = new List<FIMANDatenbankGroesse>();

            // sysfiles has one row per database file; the columns read in auslesen must exist in
            // it.
            string strSQL = "Select * From sysfiles";

            System.Data.Common.DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;

            bool conOpened = false;
            try
            {

                //Timeout

                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = strSQL;
                //Verbindung Offen
                conOpened = FIMANDatenbank.conOpen(con);
                myFIMANDatenbankGroesses = auslesen(cmd);

            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbankGroesse:Liste", ex);
                throw;
            }
            finally
            {
                //Verbindung Wieder Schließen
                FIMANDatenbank.conClose(conOpened, con);
            }


            return myFIMANDatenbankGroesses;
        }

        /// <summary>
        /// Opens a fresh connection from the server settings and hands it to the private overload.
        /// </summary>
        public static List<FIMANDatenbankGroesse> Liste(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANDatenbankGroesse> myFIMANDatenbankGroesses = new List<FIMANDatenbankGroesse>();

            try
            {
                myFIMANDatenbankGroesses = Liste(FIMANDatenbank.GetConnection(LSQLServer), LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbankGroesse:Liste", ex);
                throw;
            }


            return myFIMANDatenbankGroesses;
        }

        /// <summary>
        /// The reader is closed in the finally block even when mapping a row fails, so the
        /// connection can be closed afterwards.
        /// </summary>
        private static List<FIMANDatenbankGroesse> auslesen(System.Data.Common.DbCommand cmd)
        {
            List<FIMANDatenbankGroesse> myFIMANDatenbankGroesses = new List<FIMANDatenbankGroesse>();


            System.Data.Common.DbDataReader myDataReader = cmd.ExecuteReader();

            try
            {
                while (myDataReader.Read())
                {
                    // NR is not read from sysfiles and stays zero.
                    FIMANDatenbankGroesse myFIMANDatenbankGroesse = new FIMANDatenbankGroesse();
                    myFIMANDatenbankGroesse.fileid = FIMANDatenbank.Int16MyDataReader(myDataReader, "fileid");
                    myFIMANDatenbankGroesse.groupid = FIMANDatenbank.Int16MyDataReader(myDataReader, "groupid");
                    myFIMANDatenbankGroesse.size = FIMANDatenbank.IntMyDataReader(myDataReader, "size");
                    myFIMANDatenbankGroesse.maxsize = FIMANDatenbank.IntMyDataReader(myDataReader, "maxsize");
                    myFIMANDatenbankGroesse.growth = FIMANDatenbank.IntMyDataReader(myDataReader, "growth");
                    myFIMANDatenbankGroesse.status = FIMANDatenbank.IntMyDataReader(myDataReader, "status");
                    myFIMANDatenbankGroesse.perf = FIMANDatenbank.IntMyDataReader(myDataReader, "perf");
                    myFIMANDatenbankGroesse.name = FIMANDatenbank.StringMyDataReader(myDataReader, "name");
                    myFIMANDatenbankGroesse.filename = FIMANDatenbank.StringMyDataReader(myDataReader, "filename");

                    myFIMANDatenbankGroesses.Add(myFIMANDatenbankGroesse);
                }

            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDatenbankGroesse:auslesen", ex);
                throw;
            }
            finally
            {
                myDataReader.Close();
            }

            return myFIMANDatenbankGroesses;
        }
    }
}
