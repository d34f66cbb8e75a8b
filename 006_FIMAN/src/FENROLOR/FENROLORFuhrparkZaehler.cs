using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using System.Data.Common;

namespace FENROLOR
{
    /// <summary>
    /// A meter reading of a vehicle, one row of FuhrparkZAEHLER, with the old and new meter values
    /// and a date.
    /// </summary>
    public class FENROLORFuhrparkZaehler
    {
        #region parameter
        public int Nr { get; set; }
        public int Nr_Fuhrpark { get; set; }
        public String ZAEHLER_BESCHREIBUNG { get; set; }
        public String ANMERKUNGEN { get; set; }

        public String EINHEIT { get; set; }
        public String ZAEHLER_NUMMER { get; set; }
        public Double ZAEHLER_STAND_ALT { get; set; }
        public Double ZAEHLER_STAND_NEU { get; set; }
        public DateTime DATUM { get; set; }
        #endregion


        #region Add




        /// <summary>
        /// Inserts a new reading; the database assigns NR, and this object's Nr does not change.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string str_SQL = "INSERT INTO FuhrparkZAEHLER (";
            str_SQL = str_SQL + "NR_Fuhrpark ,";
            str_SQL = str_SQL + "ZAEHLER_BESCHREIBUNG ,";
            str_SQL = str_SQL + "ANMERKUNGEN ,";
            str_SQL = str_SQL + "EINHEIT ,";
            str_SQL = str_SQL + "ZAEHLER_NUMMER ,";
            str_SQL = str_SQL + "ZAEHLER_STAND_ALT ,";
            str_SQL = str_SQL + "ZAEHLER_STAND_NEU ,";
            str_SQL = str_SQL + "DATUM )";
            str_SQL = str_SQL + "Values (@NR_Fuhrpark";
            str_SQL = str_SQL + ",@ZAEHLER_BESCHREIBUNG";
            str_SQL = str_SQL + ",@ANMERKUNGEN";
            str_SQL = str_SQL + ",@EINHEIT";
            str_SQL = str_SQL + ",@ZAEHLER_NUMMER";
            str_SQL = str_SQL + ",@ZAEHLER_STAND_ALT";
            str_SQL = str_SQL + ",@ZAEHLER_STAND_NEU";
            str_SQL = str_SQL + ",@DATUM)";
          
            // Trim before the parameters are created so that the stored values fit their columns.
            this.Pruefen(LSQLServer);

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            return this.Add(str_SQL, con, LMandant, LSQLServer);
        }


        /// <summary>
        /// Unlike the income entry, the notes here have a fixed limit of 120 characters.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            ZAEHLER_BESCHREIBUNG = Help.LaengePruefung(ZAEHLER_BESCHREIBUNG, 40);
            ANMERKUNGEN = Help.LaengePruefung(ANMERKUNGEN, 120);
            EINHEIT = Help.LaengePruefung(EINHEIT, 10);
            ZAEHLER_NUMMER = Help.LaengePruefung(ZAEHLER_NUMMER, 40);
        }

        private bool Add(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool blnReturn = false;

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);

            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;

            bool blnOpen = false;

            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR_Fuhrpark", DbType.Int32, LSQLServer, Nr_Fuhrpark));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ZAEHLER_BESCHREIBUNG", DbType.String, LSQLServer, ZAEHLER_BESCHREIBUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", DbType.String, LSQLServer, ANMERKUNGEN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINHEIT", DbType.String, LSQLServer, EINHEIT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ZAEHLER_NUMMER", DbType.String, LSQLServer, ZAEHLER_NUMMER));                               
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ZAEHLER_STAND_ALT", DbType.Double, LSQLServer, ZAEHLER_STAND_ALT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ZAEHLER_STAND_NEU", DbType.Double, LSQLServer, ZAEHLER_STAND_NEU));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM", DbType.DateTime, LSQLServer, DATUM));
               
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                // The flag records whether this call opened the connection, so conClose in finally
                // knows what to close.
                blnOpen = FIMANDatenbank.conOpen(con);



                cmd.ExecuteNonQuery();

                blnReturn = true;

            }
            catch (Exception)
            {
                blnReturn = false;
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blnOpen, con);
            }



            return blnReturn;
        }


        #endregion

        #region Change

        /// <summary>
        /// Updates every column of the row with NR = Nr. Matching no row is not treated as an
        /// error.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            string str_SQL = "Update FuhrparkZAEHLER set ";
            str_SQL = str_SQL + "NR_Fuhrpark = @NR_Fuhrpark,";
            str_SQL = str_SQL + "ZAEHLER_BESCHREIBUNG = @ZAEHLER_BESCHREIBUNG,";
            str_SQL = str_SQL + "ANMERKUNGEN = @ANMERKUNGEN,";
            str_SQL = str_SQL + "EINHEIT = @EINHEIT,";
            str_SQL = str_SQL + "ZAEHLER_NUMMER = @ZAEHLER_NUMMER,";
            str_SQL = str_SQL + "ZAEHLER_STAND_ALT = @ZAEHLER_STAND_ALT,";
            str_SQL = str_SQL + "ZAEHLER_STAND_NEU = @ZAEHLER_STAND_NEU,";
            // @Nr here and @NR in the parameter list differ only in case.
            str_SQL = str_SQL + "DATUM = @DATUM WHERE NR = @Nr";
         

            this.Pruefen(LSQLServer);
           
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            return this.Change(str_SQL, con, LMandant, LSQLServer);
        }


        private bool Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool blnReturn = false;

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);

            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;

            bool blnOpen = false;

            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR_Fuhrpark", DbType.Int32, LSQLServer, Nr_Fuhrpark));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ZAEHLER_BESCHREIBUNG", DbType.String, LSQLServer, ZAEHLER_BESCHREIBUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", DbType.String, LSQLServer, ANMERKUNGEN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINHEIT", DbType.String, LSQLServer, EINHEIT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ZAEHLER_NUMMER", DbType.String, LSQLServer, ZAEHLER_NUMMER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ZAEHLER_STAND_ALT", DbType.Double, LSQLServer, ZAEHLER_STAND_ALT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ZAEHLER_STAND_NEU", DbType.Double, LSQLServer, ZAEHLER_STAND_NEU));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM", DbType.DateTime, LSQLServer, DATUM));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, this.Nr));

                FIMANDatenbank.GetTimeout(cmd, LMandant);

                blnOpen = FIMANDatenbank.conOpen(con);



                cmd.ExecuteNonQuery();

                blnReturn = true;

            }
            catch (Exception ee)
            {
                blnReturn = false;
                // Logs the error before rethrowing, so the caller still receives the exception.
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORFuhrparkZaehler_change", ee);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blnOpen, con);
            }

            return blnReturn;
        }

        #endregion



        #region read   


        /// <summary>
        /// Readings of one vehicle, newest first. Pass a year greater than 0 to keep only that
        /// calendar year; 0 or less returns all years.
        /// </summary>
        public static List<FENROLORFuhrparkZaehler> ReadListeNrFuhrpark(int LInt_Nr_Fuhrpark, int LInt_Jahr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // This list is not used; ReadListe builds the list that is returned.
            List<FENROLORFuhrparkZaehler> ItemList = new List<FENROLORFuhrparkZaehler>();

            string str_SQL = "Select * from [FuhrparkZAEHLER] where NR_Fuhrpark = @NR_Fuhrpark order by DATUM DESC";

            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@NR_Fuhrpark", DbType.Int32, LSQLServer, LInt_Nr_Fuhrpark));
            if (LInt_Jahr > 0)
            {
                str_SQL = "Select * from [FuhrparkZAEHLER] where NR_Fuhrpark = @NR_Fuhrpark and DATUM >= @DatumVon1 and DATUM <= @DatumVon2 order by DATUM DESC";
                // Parsing depends on the current culture's date format, which must accept
                // day.month.year.
                DateTime Von = DateTime.Parse("01.01." + LInt_Jahr.ToString());
                // Bis falls at midnight at the start of 31 December, so readings later that same
                // day are left out when DATUM holds a time.
                DateTime Bis = DateTime.Parse("31.12." + LInt_Jahr.ToString());
                ParameterListe.Add(FIMANDatenbank.Parameter("@DatumVon1", DbType.DateTime, LSQLServer, Von));
                ParameterListe.Add(FIMANDatenbank.Parameter("@DatumVon2", DbType.DateTime, LSQLServer, Bis));
            }
            else
            {
                str_SQL = "Select * from [FuhrparkZAEHLER] where NR_Fuhrpark = @NR_Fuhrpark order by DATUM DESC";
            }

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            return FENROLORFuhrparkZaehler.ReadListe(str_SQL, con, ParameterListe, LSQLServer, LMandant);
        }

        /// <summary>
        /// Shared reader for list queries; every row read is returned. Errors are logged and then
        /// thrown again.
        /// </summary>
        private static List<FENROLORFuhrparkZaehler> ReadListe(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FENROLORFuhrparkZaehler> ItemList = new List<FENROLORFuhrparkZaehler>();

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);

            cmd.Connection = con;

            bool blnOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                cmd.CommandText = LStrSQL;

                foreach (DbParameter DBP in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(DBP.ParameterName, DBP.DbType, LSQLServer, DBP.Value));
                }

                blnOpen = FIMANDatenbank.conOpen(con);

                DbDataReader myDataReader;
                myDataReader = cmd.ExecuteReader();

                while (myDataReader.Read())
                {
                    FENROLORFuhrparkZaehler item = new FENROLORFuhrparkZaehler();
                    if (item.Auslesen(myDataReader))
                    {
                        ItemList.Add(item);
                    }
                }


            }
            catch (Exception ee)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORFuhrparkZaehler_readListe", ee);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blnOpen, con);
            }

            return ItemList;
        }

        /// <summary>
        /// Fills this object from the current row of the reader, Nr_Fuhrpark included, so that
        /// Change on a loaded item keeps its vehicle.
        /// </summary>
        private bool Auslesen(DbDataReader myDataReader)
        {
            bool blnReturn = false;

            try
            {
                this.Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");               
                this.Nr_Fuhrpark = FIMANDatenbank.IntMyDataReader(myDataReader, "NR_Fuhrpark");

                this.ZAEHLER_BESCHREIBUNG = FIMANDatenbank.StringMyDataReader(myDataReader, "ZAEHLER_BESCHREIBUNG");
                this.ANMERKUNGEN = FIMANDatenbank.StringMyDataReader(myDataReader, "ANMERKUNGEN");
                this.EINHEIT = FIMANDatenbank.StringMyDataReader(myDataReader, "EINHEIT");
                this.ZAEHLER_NUMMER = FIMANDatenbank.StringMyDataReader(myDataReader, "ZAEHLER_NUMMER");
                this.ZAEHLER_STAND_ALT = (FIMANDatenbank.DoubleMyDataReader(myDataReader, "ZAEHLER_STAND_ALT"));
                this.ZAEHLER_STAND_NEU = (FIMANDatenbank.DoubleMyDataReader(myDataReader, "ZAEHLER_STAND_NEU"));

                this.DATUM = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM");
                
                blnReturn = true;
            }
            catch (Exception ee)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORFuhrparkZaehler_auslesen", ee);
                throw;
            }
            return blnReturn;
        }



        /// <summary>
        /// Reads into this object; the last matching row wins. Returns its Nr, or 0 when nothing is
        /// found.
        /// </summary>
        private int Read(string LStr_SQL, List<DbParameter> ParameterListe, DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            int Re = 0;

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);

            cmd.Connection = con;

            bool blnOpen = false;
            try
            {
                cmd.CommandText = LStr_SQL;
              

                FIMANDatenbank.GetTimeout(cmd, LMandant);

                foreach (DbParameter DBP in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(DBP.ParameterName, DBP.DbType, LSQLServer, DBP.Value));
                }

                blnOpen = FIMANDatenbank.conOpen(con);

                DbDataReader myDataReader;
                myDataReader = cmd.ExecuteReader();

                while (myDataReader.Read())
                {
                    if (this.Auslesen(myDataReader))
                    {
                        Re = this.Nr;
                    }
                }

            }
            catch (Exception ee)
            {
                Re = 0;
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORFuhrparkZaehler_read", ee);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blnOpen, con);
            }

            return Re;
        }

        /// <summary>
        /// Loads one reading by NR into this instance and returns its Nr, or 0 when no row exists.
        /// </summary>
        public int Read(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string str_SQL = "Select * from [FuhrparkZAEHLER] where NR = @NR";

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, LInt_Nr));
            return this.Read(str_SQL, ParameterListe, con, LSQLServer, LMandant);

        }

        #endregion
    }
}
