using System;
using System.Collections.Generic;
using System.Data.SqlServerCe;

namespace FIMAN
{
    /// <summary>
    /// Dated report in table BERICHTE belonging to one property. This class can update and read
    /// reports, but it has no Add.
    /// </summary>
    public class FIMANImmobilienBerichte
    {
        #region Properties
        // Primärschlüssel
        public int Nr { get; set; }

        // Immobilie
        public int Nr_Immobilie { get; set; }

        // BETREFF
        public string BETREFF { get; set; }

        // DATUM
        public DateTime DATUM { get; set; }

        // BERICHT
        public string BERICHT { get; set; }
        #endregion

        #region Methods

        /// <summary>
        /// Overwrites the subject, date, text and property of the row with NR equal to Nr. It
        /// returns true even when no row matches, and failures are logged and rethrown rather than
        /// reported as false.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            String lStr_SQL = "Update BERICHTE Set ";
            lStr_SQL = lStr_SQL + "NR_IMMOBILIE = @NR_IMMOBILIE, ";
            lStr_SQL = lStr_SQL + "BETREFF = @BETREFF, ";
            lStr_SQL = lStr_SQL + "DATUM = @DATUM, ";
            lStr_SQL = lStr_SQL + "BERICHT = @BERICHT WHERE NR =@NR";

            Pruefen(LSQLServer);

            var con = FIMANDatenbank.GetConnection(LSQLServer);

            return Change(lStr_SQL, con, LMandant, LSQLServer);
        }

        /// <summary>
        /// Subject is cut to 40 characters and the report text to the server-specific message-field
        /// limit. Because these values are assigned back to the properties, the caller keeps the
        /// shortened text.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            BETREFF = Help.LaengePruefung(BETREFF, 40);
            BERICHT = Help.LaengePruefung(BERICHT, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
        }

        private bool Change(string LStr_SQL, System.Data.Common.DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool blnChangeOk = false;

            var myCommand = FIMANDatenbank.Command(LSQLServer);

            myCommand.CommandText = LStr_SQL;
            myCommand.Connection = con;

            bool lb_Opend = false;

            try
            {
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", System.Data.DbType.Int32, LSQLServer, Nr_Immobilie));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@BETREFF", System.Data.DbType.String, LSQLServer, BETREFF));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@DATUM", System.Data.DbType.DateTime, LSQLServer, DATUM));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@BERICHT", System.Data.DbType.String, LSQLServer, BERICHT));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, Nr));

                FIMANDatenbank.GetTimeout(myCommand, LMandant);

                // The connection is closed in finally only if this call opened it, so a connection
                // the caller opened stays open.
                lb_Opend = FIMANDatenbank.conOpen(con);

                myCommand.ExecuteNonQuery();

                blnChangeOk = true;
            }
            catch (Exception ex)
            {
                blnChangeOk = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienBerichte_Change", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(lb_Opend, con);
            }

            return blnChangeOk;
        }

        /// <summary>
        /// Returns all reports of the property, newest DATUM first. If there are none, the list is
        /// empty.
        /// </summary>
        public static List<FIMANImmobilienBerichte> ReadListeNrImmobilie(int LInt_Nr_Immobilie, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANImmobilienBerichte> list = new List<FIMANImmobilienBerichte>();
            var con = FIMANDatenbank.GetConnection(LSQLServer);

            string lStr_SQL = "Select * from BERICHTE where NR_IMMOBILIE = @NR_IMMOBILIE order by DATUM DESC";
            List<System.Data.Common.DbParameter> ParameterListeImmobilie = new List<System.Data.Common.DbParameter>();
            ParameterListeImmobilie.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", System.Data.DbType.Int32, LSQLServer, LInt_Nr_Immobilie));
            list = ReadListe(lStr_SQL, con, ParameterListeImmobilie, LSQLServer, LMandant);

            return list;
        }

        /// <summary>
        /// Returns the loaded NR, or 0 when no report has that number. When the result is 0, the
        /// properties are left unchanged.
        /// </summary>
        public int Read(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string lStr_SQL = "Select * from BERICHTE where NR = @NR";

            var con = FIMANDatenbank.GetConnection(LSQLServer);
            List<System.Data.Common.DbParameter> ParameterListe = new List<System.Data.Common.DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, LInt_Nr));
            return Read(lStr_SQL, ParameterListe, con, LSQLServer, LMandant);
        }

        private int Read(string LStr_SQL, List<System.Data.Common.DbParameter> ParameterListe, System.Data.Common.DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            int lInt_NR = 0;

            var myCommand = FIMANDatenbank.Command(LSQLServer);
            myCommand.Connection = con;

            bool lb_Opend = false;

            try
            {
                myCommand.CommandText = LStr_SQL;

                FIMANDatenbank.GetTimeout(myCommand, LMandant);

                foreach (System.Data.Common.DbParameter value in ParameterListe)
                {
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter(value.ParameterName, value.DbType, LSQLServer, value.Value));
                }

                lb_Opend = FIMANDatenbank.conOpen(con);

                using (var myDataReader = myCommand.ExecuteReader())
                while (myDataReader.Read())
                {
                    // Auslesen throws instead of returning false, so lInt_NR is set for every row
                    // that is read.
                    if (Auslesen(myDataReader))
                    {
                        lInt_NR = Nr;
                    }
                }
            }
            catch (Exception ex)
            {
                lInt_NR = 0;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienBerichte_Read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(lb_Opend, con);
            }
            return lInt_NR;
        }

        private static List<FIMANImmobilienBerichte> ReadListe(string LStrSQL, System.Data.Common.DbConnection con, List<System.Data.Common.DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANImmobilienBerichte> ListOfData = new List<FIMANImmobilienBerichte>();

            var myCommand = FIMANDatenbank.Command(LSQLServer);
            myCommand.Connection = con;

            bool lb_Opend = false;

            try
            {
                FIMANDatenbank.GetTimeout(myCommand, LMandant);

                myCommand.CommandText = LStrSQL;

                foreach (System.Data.Common.DbParameter value in ParameterListe)
                {
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter(value.ParameterName, value.DbType, LSQLServer, value.Value));
                }

                lb_Opend = FIMANDatenbank.conOpen(con);

                using (var myDataReader = myCommand.ExecuteReader())
                while (myDataReader.Read())
                {
                    // Lade die Daten aus der Datenbank
                    FIMANImmobilienBerichte daten = new FIMANImmobilienBerichte();

                    if (daten.Auslesen(myDataReader))
                    {
                        ListOfData.Add(daten);
                    }
                }
            }
            catch (Exception LEx)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienBerichte_ReadListe", LEx);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(lb_Opend, con);
            }

            return ListOfData;
        }

        /// <summary>
        /// Loads NR, NR_IMMOBILIE, BETREFF, BERICHT and DATUM from the current row, so a Change
        /// that follows writes the loaded property number back to NR_IMMOBILIE.
        /// </summary>
        private bool Auslesen(System.Data.Common.DbDataReader myDataReader)
        {
            bool LBo_Ok = false;

            try
            {
                Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");

                Nr_Immobilie = FIMANDatenbank.IntMyDataReader(myDataReader, "NR_IMMOBILIE");

                BETREFF = FIMANDatenbank.StringMyDataReader(myDataReader, "BETREFF");

                BERICHT = FIMANDatenbank.StringMyDataReader(myDataReader, "BERICHT");

                DATUM = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM");

                LBo_Ok = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienBerichte_Auslesen", ex);
                throw;
            }

            return LBo_Ok;
        }

        #endregion
    }
}
