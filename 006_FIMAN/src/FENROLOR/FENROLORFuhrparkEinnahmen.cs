using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using System.Data.Common;

namespace FENROLOR
{
    /// <summary>
    /// An income entry of a vehicle, one row of FuhrparkEINNAHMEN, keyed by Nr and tied to its
    /// vehicle by Nr_Fuhrpark.
    /// </summary>
    public class FENROLORFuhrparkEinnahmen
    {
        #region parameter

        public int Nr { get; set; }
        public int Nr_Fuhrpark { get; set; }
        /// <summary>
        /// Stored in the column KUNDE, not in a column named Adresse; Pruefen cuts it to 40
        /// characters before saving.
        /// </summary>
        public string Adresse { get; set; }                
        public string ANMERKUNGEN { get; set; }
        /// <summary>
        /// On read, divided by Helper.WaehrungsFaktor of Waehrung; Add and Change multiply by it
        /// again, so a loaded entry saved again keeps its amount.
        /// </summary>
        public Double FORDERUNG { get; set; }
        public Double EINGANG { get; set; }
        public Double RÜCKSTAND { get; set; }
        public DateTime DATUM_FORDERUNG { get; set; }
        public DateTime DATUM_ZAHLUNGSEINGANG { get; set; }
        public string KONTO_SOLL { get; set; }
        public string KONTO_HABEN { get; set; }        
        public string Waehrung { get; set; }
        /// <summary>
        /// Only written by Add; Change leaves the stored key as it is, and Auslesen never fills it.
        /// </summary>
        public int Adresse_Schluessel { get; set; }
        #endregion

        #region Change

        /// <summary>
        /// Updates the row whose NR equals Nr. FORDERUNG and Adresse_Schluessel are not in the SET
        /// list, so their stored values stay unchanged here.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant) {

            string str_SQL = "Update [FuhrparkEINNAHMEN] Set ";
            str_SQL = str_SQL + "NR_FUHRPARK = @NR_FUHRPARK, ";
            str_SQL = str_SQL + "KUNDE = @KUNDE, ";           
            str_SQL = str_SQL + "ANMERKUNGEN = @ANMERKUNGEN, ";           
            str_SQL = str_SQL + "EINGANG = @EINGANG, ";
            str_SQL = str_SQL + "Waehrung = @Waehrung, ";
            str_SQL = str_SQL + "RÜCKSTAND = @RÜCKSTAND, ";
            str_SQL = str_SQL + "DATUM_FORDERUNG = @DATUM_FORDERUNG, ";
            str_SQL = str_SQL + "DATUM_ZAHLUNGSEINGANG = @DATUM_ZAHLUNGSEINGANG, ";
            str_SQL = str_SQL + "KONTO_SOLL = @KONTO_SOLL, ";
            str_SQL = str_SQL + "KONTO_HABEN = @KONTO_HABEN WHERE NR = @NR";

            // Trimming has to run before the parameters are built, since they take the property
            // values as they stand at that moment.
            this.Pruefen(LSQLServer);           

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            return this.Change(str_SQL, con, LMandant, LSQLServer);
        }

        /// <summary>
        /// Cuts text fields to their column lengths; this changes the properties of the object
        /// itself, not only the values sent.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            Adresse = Help.LaengePruefung(Adresse, 40);
            // The notes limit comes from the server in use rather than from a fixed number.
            ANMERKUNGEN = Help.LaengePruefung(ANMERKUNGEN, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
            Waehrung = Help.LaengePruefung(Waehrung, 3);
            KONTO_SOLL = Help.LaengePruefung(KONTO_SOLL, 15);
            KONTO_HABEN = Help.LaengePruefung(KONTO_HABEN, 15);

        }

        /// <summary>
        /// Returns true only when the statement ran; on any error the exception is passed on and
        /// the connection is still closed.
        /// </summary>
        private bool Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool blnReturn = false;

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;

            bool blnOpen = false;

            try
            {
                
                // The parameter names must match the placeholders in the SQL text, including
                // @KUNDE for Adresse and @NR for the key.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR_FUHRPARK", DbType.Int32, LSQLServer, Nr_Fuhrpark));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KUNDE", DbType.String, LSQLServer, Adresse));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", DbType.String, LSQLServer, ANMERKUNGEN));                     
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINGANG", DbType.Double, LSQLServer, EINGANG * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@RÜCKSTAND", DbType.Double, LSQLServer, RÜCKSTAND * Helper.WaehrungsFaktor(Waehrung)));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_FORDERUNG", DbType.DateTime, LSQLServer, DATUM_FORDERUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ZAHLUNGSEINGANG", DbType.DateTime, LSQLServer, DATUM_ZAHLUNGSEINGANG));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL", DbType.String, LSQLServer, KONTO_SOLL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN", DbType.String, LSQLServer, KONTO_HABEN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, this.Nr));

                FIMANDatenbank.GetTimeout(cmd, LMandant);

                // The flag records whether this call opened the connection, so conClose in finally
                // knows what to close.
                blnOpen = FIMANDatenbank.conOpen(con);

                // An update that finds no matching NR still counts as success, because the
                // affected row count is not checked.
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

        #region read   

        /// <summary>
        /// Loads every income entry of one vehicle; returns an empty list when there are none.
        /// </summary>
        public static List<FENROLORFuhrparkEinnahmen> ReadListeNrFuhrpark(int LInt_NR_FUHRPARK, SQLDatenbank LSQLServer , FIMANMandant LMandant)
        {
            List<FENROLORFuhrparkEinnahmen> ItemList = new List<FENROLORFuhrparkEinnahmen>();

            // All rows share the same NR_FUHRPARK, so this ordering puts them in no particular
            // sequence.
            string str_SQL = "Select * from FuhrparkEINNAHMEN where NR_Fuhrpark = @NR_FUHRPARK order by NR_FUHRPARK DESC";
         
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);            
            
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@NR_FUHRPARK", DbType.Int32, LSQLServer, LInt_NR_FUHRPARK));
            
            return FENROLORFuhrparkEinnahmen.ReadListe(str_SQL, con, ParameterListe, LSQLServer, LMandant);
        }

        /// <summary>
        /// Shared reader for list queries. The parameters are rebuilt on the new command, since one
        /// DbParameter cannot belong to two commands.
        /// </summary>
        private static List<FENROLORFuhrparkEinnahmen> ReadListe(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FENROLORFuhrparkEinnahmen> ItemList = new List<FENROLORFuhrparkEinnahmen>();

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
                    FENROLORFuhrparkEinnahmen item = new FENROLORFuhrparkEinnahmen();
                    // Auslesen either returns true or throws, so every row read ends up in the
                    // list.
                    if (item.Auslesen(myDataReader))
                    {
                        ItemList.Add(item);
                    }
                }


            }
            catch (Exception)
            {
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blnOpen, con);
            }

            return ItemList;
        }

        /// <summary>
        /// Fills this object from the current row of the reader; column names must match the table.
        /// </summary>
        private bool Auslesen(DbDataReader myDataReader)
        {
            bool blnReturn = false;

            try
            {

                this.Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                this.Nr_Fuhrpark = FIMANDatenbank.IntMyDataReader(myDataReader, "NR_FUHRPARK");

                this.Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");

                // Waehrung has to be read before the amounts, because their currency factor
                // depends on it.
                this.Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                this.Adresse = FIMANDatenbank.StringMyDataReader(myDataReader, "KUNDE");
                
                this.ANMERKUNGEN = FIMANDatenbank.StringMyDataReader(myDataReader, "ANMERKUNGEN");

                // Example: with a stored value of 100 and a factor of 2, FORDERUNG becomes 50.
                this.FORDERUNG = (FIMANDatenbank.DoubleMyDataReader(myDataReader, "FORDERUNG") / Helper.WaehrungsFaktor(this.Waehrung));
                this.EINGANG = (FIMANDatenbank.DoubleMyDataReader(myDataReader, "EINGANG") / Helper.WaehrungsFaktor(this.Waehrung));
                this.RÜCKSTAND = (FIMANDatenbank.DoubleMyDataReader(myDataReader, "RÜCKSTAND") / Helper.WaehrungsFaktor(this.Waehrung));

                this.DATUM_FORDERUNG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_FORDERUNG");
                this.DATUM_ZAHLUNGSEINGANG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_ZAHLUNGSEINGANG");
                this.KONTO_SOLL = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_SOLL");
                this.KONTO_HABEN = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_HABEN");
                
                blnReturn = true;
            }
            catch (Exception)
            {
                throw;
            }
            return blnReturn;
        }



        /// <summary>
        /// Reads into this object; when several rows match, the last row wins. Returns its Nr, or 0
        /// when nothing is found.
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
            catch (Exception)
            {
                Re = 0;
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blnOpen, con);
            }

            return Re;
        }

        /// <summary>
        /// Loads one entry by NR into this instance and returns its Nr, or 0 when no row exists.
        /// </summary>
        public int Read(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string str_SQL = "Select * from [FuhrparkEINNAHMEN] where NR = @NR";

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, LInt_Nr));
            return this.Read(str_SQL, ParameterListe, con, LSQLServer, LMandant);
        }

        #endregion

        #region Add

        /// <summary>
        /// Inserts a new row. Nr is not passed, so the database assigns it, and this object's Nr is
        /// left as it was.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            string str_SQL = "INSERT INTO [FuhrparkEINNAHMEN] (";
            str_SQL = str_SQL + "NR_FUHRPARK ,";
            str_SQL = str_SQL + "KUNDE ,";           
            str_SQL = str_SQL + "ANMERKUNGEN ,";
            str_SQL = str_SQL + "FORDERUNG ,";
            str_SQL = str_SQL + "EINGANG ,";
            str_SQL = str_SQL + "RÜCKSTAND ,";
            str_SQL = str_SQL + "Waehrung ,";
            str_SQL = str_SQL + "DATUM_FORDERUNG ,";
            str_SQL = str_SQL + "DATUM_ZAHLUNGSEINGANG,";
            str_SQL = str_SQL + "ADRESSE_Schluessel ,";
            str_SQL = str_SQL + "KONTO_SOLL ,";
            str_SQL = str_SQL + "KONTO_HABEN )";            
            str_SQL = str_SQL + "Values (@NR_FUHRPARK";
            str_SQL = str_SQL + ",@KUNDE";           
            str_SQL = str_SQL + ",@ANMERKUNGEN";
            str_SQL = str_SQL + ",@FORDERUNG";
            str_SQL = str_SQL + ",@EINGANG";
            str_SQL = str_SQL + ",@RÜCKSTAND";
            str_SQL = str_SQL + ",@Waehrung";
            str_SQL = str_SQL + ",@DATUM_FORDERUNG";
            str_SQL = str_SQL + ",@DATUM_ZAHLUNGSEINGANG";            
            str_SQL = str_SQL + ",@ADRESSE_Schluessel";
            str_SQL = str_SQL + ",@KONTO_SOLL";
            str_SQL = str_SQL + ",@KONTO_HABEN)";


 
            this.Pruefen(LSQLServer);


            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            return this.Add(str_SQL, con, LMandant, LSQLServer);
        }

        /// <summary>
        /// Same pattern as Change: true on success, exceptions passed on, connection closed in
        /// finally.
        /// </summary>
        private bool Add(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool blnReturn = false;

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;

            bool blnOpen = false;

            try
            {
                
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR_FUHRPARK", DbType.Int32, LSQLServer, Nr_Fuhrpark));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KUNDE", DbType.String, LSQLServer, Adresse));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", DbType.String, LSQLServer, ANMERKUNGEN));
              
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@FORDERUNG", DbType.Double, LSQLServer, FORDERUNG * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINGANG", DbType.Double, LSQLServer, EINGANG * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@RÜCKSTAND", DbType.Double, LSQLServer, RÜCKSTAND * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_FORDERUNG", DbType.DateTime, LSQLServer, DATUM_FORDERUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ZAHLUNGSEINGANG", DbType.DateTime, LSQLServer, DATUM_ZAHLUNGSEINGANG));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ADRESSE_Schluessel", DbType.Int32, LSQLServer, Adresse_Schluessel));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL", DbType.String, LSQLServer, KONTO_SOLL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN", DbType.String, LSQLServer, KONTO_HABEN));

                FIMANDatenbank.GetTimeout(cmd, LMandant);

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
    }
}
