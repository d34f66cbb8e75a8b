using System;
using System.Collections.Generic;
using System.Data.Common;

namespace FIMAN
{
    /// <summary>
    /// Zugrigg auf die Tablelle Investitionen der Datenbank
    /// </summary>
    public class FIMANInvestitionen
    {
        public int NR { get; set; }
        public string Objekt { get; set; }
        public string Haendler { get; set; }
        public string Angebot { get; set; }
        public DateTime Zieldatum { get; set; }
        public double Kaufsumme { get; set; }
        public string Konto { get; set; }
        public string Waehrung { get; set; }
        public int Adresse_Schluessel { get; set; }
        /// <summary>
        /// Change
        /// </summary>
        /// <param name="LSQLServer">SQL-Server oder SQL-CE -Server</param>
        /// <param name="LMandant"></param>
        /// <returns></returns>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "";
            var myret = false;
            Pruefen(LSQLServer);
            // A NR of zero or less means the record was never stored. The method then returns
            // false without touching the database.
            if (NR > 0)
            {
                LStr_SQL = "";
                LStr_SQL += " Update [Investitionen] set ";
                LStr_SQL += "Objekt                     = @Objekt,";
                LStr_SQL += "Haendler                   = @Haendler ,";
                LStr_SQL += "Angebot                    = @Angebot ,";
                LStr_SQL += "Zieldatum                  = @Zieldatum ,";
                LStr_SQL += "Kaufsumme                  = @Kaufsumme ,";
                LStr_SQL += "Waehrung                   = @Waehrung ,";
                LStr_SQL += "Konto                      = @Konto ";
                LStr_SQL += "WHERE NR                   = @NR ";
                // The using block disposes the connection at the end, whether or not conClose
                // already closed it.
                using (DbConnection objConnection = FIMANDatenbank.GetConnection(LSQLServer))
                {
                    DbCommand objCommand = FIMANDatenbank.Command(LSQLServer);

                    /* Update */
                    objCommand.CommandText = LStr_SQL;
                    objCommand.Connection = objConnection;

                    objCommand.Parameters.Add(FIMANDatenbank.Parameter("@Objekt", System.Data.DbType.String, LSQLServer, Objekt));
                    objCommand.Parameters.Add(FIMANDatenbank.Parameter("@Haendler", System.Data.DbType.String, LSQLServer, Haendler));
                    objCommand.Parameters.Add(FIMANDatenbank.Parameter("@Angebot", System.Data.DbType.String, LSQLServer, Angebot));
                    objCommand.Parameters.Add(FIMANDatenbank.Parameter("@Zieldatum", System.Data.DbType.DateTime, LSQLServer, Zieldatum));
                    objCommand.Parameters.Add(FIMANDatenbank.Parameter("@Kaufsumme", System.Data.DbType.Double, LSQLServer, Kaufsumme));
                    objCommand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String, LSQLServer, Waehrung));
                    objCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto", System.Data.DbType.String, LSQLServer, Konto));
                    objCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, NR));

                    bool blnOpenedLocalConnection = false; ;
                    try
                    {
                        /*Timeout setzen*/
                        FIMANDatenbank.GetTimeout(objCommand, LMandant);


                        blnOpenedLocalConnection = FIMANDatenbank.conOpen(objConnection);

                        /* update vorgenommen */
                        objCommand.ExecuteNonQuery();
                        myret = true;
                    }
                    catch (Exception)
                    {
                        myret = false;
                        throw;
                    }
                    finally
                    {
                        /* Close Connection */
                        FIMANDatenbank.conClose(blnOpenedLocalConnection, objConnection);
                    }
                }
            }
            return myret;
        }

        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "";
            var myret = false;
            Pruefen(LSQLServer);

            LStr_SQL = "";
            LStr_SQL += " INSERT INTO [Investitionen] (";
            LStr_SQL += "Objekt,";
            LStr_SQL += "Haendler,";
            LStr_SQL += "Angebot,";
            LStr_SQL += "Zieldatum,";
            LStr_SQL += "Kaufsumme,";
            LStr_SQL += "Waehrung,";
            LStr_SQL += "Konto)";
            LStr_SQL += "Values (@Objekt";

            LStr_SQL += ",@Haendler";
            LStr_SQL += ",@Angebot";
            LStr_SQL += ",@Zieldatum";
            LStr_SQL += ",@Kaufsumme";
            LStr_SQL += ",@Waehrung";
            LStr_SQL += ",@Konto)";
            using (DbConnection objConnection = FIMANDatenbank.GetConnection(LSQLServer))
            {
                DbCommand objCommand = FIMANDatenbank.Command(LSQLServer);
                /* Insert */
                objCommand.CommandText = LStr_SQL;
                objCommand.Connection = objConnection;

                objCommand.Parameters.Add(FIMANDatenbank.Parameter("@Objekt", System.Data.DbType.String, LSQLServer, Objekt));
                objCommand.Parameters.Add(FIMANDatenbank.Parameter("@Haendler", System.Data.DbType.String, LSQLServer, Haendler));
                objCommand.Parameters.Add(FIMANDatenbank.Parameter("@Angebot", System.Data.DbType.String, LSQLServer, Angebot));
                objCommand.Parameters.Add(FIMANDatenbank.Parameter("@Zieldatum", System.Data.DbType.DateTime, LSQLServer, Zieldatum));
                objCommand.Parameters.Add(FIMANDatenbank.Parameter("@Kaufsumme", System.Data.DbType.Double, LSQLServer, Kaufsumme));
                objCommand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String, LSQLServer, Waehrung));
                objCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto", System.Data.DbType.String, LSQLServer, Konto));
                bool blnOpenedLocalConnection = false; ;
                try
                {
                    /*Timeout setzen*/
                    FIMANDatenbank.GetTimeout(objCommand, LMandant);

                    blnOpenedLocalConnection = FIMANDatenbank.conOpen(objConnection);

                    /* insert vorgenommen */
                    objCommand.ExecuteNonQuery();
                    myret = true;
                }
                catch (Exception)
                {
                    myret = false;
                    throw;
                }
                finally
                {
                    /* Close Connection */
                    FIMANDatenbank.conClose(blnOpenedLocalConnection, objConnection);
                }
            }
            return myret;
        }

        public bool read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            var myret = false;
            string LStr_SQL = "";
            /* read */
            LStr_SQL = "Select * from [Investitionen] WHERE NR=@nr order by Objekt DESC";
            DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            myCommand.Connection = con;
            bool blnOpenedLocalConnection = false;

            try
            {
                /*Timeout setzen*/
                FIMANDatenbank.GetTimeout(myCommand, LMandant);

                myCommand.CommandText = LStr_SQL;
                /*Tabellendaten    */

                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Nr", System.Data.DbType.Int32, LSQLServer, SuchID));
                blnOpenedLocalConnection = FIMANDatenbank.conOpen(con);

                DbDataReader myDataReader = myCommand.ExecuteReader();
                while (myDataReader.Read())
                {
                    myret = auslesen(myDataReader);
                }
            }
            catch (Exception)
            {
                myret = false;
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blnOpenedLocalConnection, con);
            }
            return myret;
        }



        public bool loeschen(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            var myreturn = false;
            DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            myCommand.Connection = con;

            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, NR));
            DbTransaction trans = null;
            bool blnOpenedLocalConnection = false;

            try
            {
                /*Timeout setzen*/
                FIMANDatenbank.GetTimeout(myCommand, LMandant);

                blnOpenedLocalConnection = FIMANDatenbank.conOpen(con);
                // BeginTransaction requires an open connection, so it must follow conOpen.
                trans = con.BeginTransaction();
                myCommand.Transaction = trans;
                myCommand.CommandText = "Delete from [Investitionen] WHERE NR= @NR";
                myCommand.ExecuteNonQuery();
                trans.Commit();
                myreturn = true;
            }
            catch (Exception)
            {
                if (trans != null) trans.Rollback();
                myreturn = false;
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blnOpenedLocalConnection, con);
            }
            return myreturn;
        }

        private bool auslesen(DbDataReader myDataReader)
        {
            var myret = false;
            try
            {
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                Objekt = FIMANDatenbank.StringMyDataReader(myDataReader, "Objekt");
                Haendler = FIMANDatenbank.StringMyDataReader(myDataReader, "Haendler");
                Angebot = FIMANDatenbank.StringMyDataReader(myDataReader, "Angebot");
                Zieldatum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Zieldatum");
                // The stored amount is divided by the currency factor. With a factor of 100, for
                // example, a stored 1250 becomes 12.5. Add and Change write Kaufsumme back without
                // multiplying by this factor.
                Kaufsumme = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Kaufsumme") / Helper.WaehrungsFaktor(Waehrung);
                Konto = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto");
                myret = true;
            }
            catch (Exception)
            {
                myret = false;
                throw;
            }
            return myret;
        }
        /// <summary>
        /// Pürfung auf die gewünschte Länge :
        /// 1. Objekt, Haendler, Angebot auf 250 Zeichen
        /// 2. Konto auf 15 Zeichen
        /// 3. Währungsname auf 3 Zeichen
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            /* Pürfung auf die gewünschte Länge */

            Objekt = FIMANDatenbank.LaengenPrüfung(Objekt, 250);
            Haendler = FIMANDatenbank.LaengenPrüfung(Haendler, 250);
            Angebot = FIMANDatenbank.LaengenPrüfung(Angebot, 250);
            Konto = FIMANDatenbank.LaengenPrüfung(Konto, 15);

            // The currency is handled by a separate helper rather than by LaengenPrüfung.
            Waehrung = Helper.LaengePruefungWaehrung(Waehrung);
        }

        /// <summary>
        /// gibt die Liste zurück
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <param name="LMandant"></param>
        /// <returns></returns>
        public static List<FIMANInvestitionen> readListe(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANInvestitionen> myList = new List<FIMANInvestitionen>();
            string LStr_SQL = "Select * from [Investitionen] order by Objekt";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> ParameterListe = new List<DbParameter>();
            return readListe(LStr_SQL, con, ParameterListe, LSQLServer, LMandant);
        }

        /// <summary>
        /// gibt die Liste zurück
        /// </summary>
        /// <param name="con"></param>
        /// <param name="ParameterListe"></param>
        /// <param name="LStrSQL"></param>
        /// <returns></returns>
        private static List<FIMANInvestitionen> readListe(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANInvestitionen> myList = new List<FIMANInvestitionen>();
            DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);
            myCommand.Connection = con;

            bool blnOpenedLocalConnection = false; ;
            try
            {
                /*Timeout setzen*/
                FIMANDatenbank.GetTimeout(myCommand, LMandant);

                myCommand.CommandText = LStrSQL;
                foreach (DbParameter myPara in ParameterListe)
                {
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter(myPara.ParameterName, myPara.DbType, LSQLServer, myPara.Value));
                }
                blnOpenedLocalConnection = FIMANDatenbank.conOpen(con);

                DbDataReader myDataReader = myCommand.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANInvestitionen oElement = new FIMANInvestitionen();
                    if (oElement.auslesen(myDataReader)) myList.Add(oElement);
                }
            }
            catch (Exception)
            {
                // Rethrows unchanged and logs nothing, unlike the intraday readers.
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blnOpenedLocalConnection, con);
            }
            return myList;
        }

    }
}
