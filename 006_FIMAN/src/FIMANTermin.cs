using System;
using System.Collections.Generic;
using FIMANHelper;
using System.Data.Common;
using System.Data;




namespace FIMAN
{
    /// <summary>
    /// Appointment record mapped to the [Termin] table; NR is the key, and only values above zero
    /// are treated as stored records.
    /// </summary>
    public class FIMANTermin
    {
        public int NR { get; set; }
        public DateTime Termin_Datum { get; set; }
        /// <summary>
        /// Date and time are stored in separate DateTime fields; Pruefen handles each of them on
        /// its own.
        /// </summary>
        public DateTime Termin_Uhrzeit { get; set; }
        public DateTime Erinnerungs_Datum { get; set; }
        public DateTime Erinnerungs_Uhrzeit { get; set; }
        public string Termin_Text1 { get; set; }
        public string Termin_Text2 { get; set; }
        public int Termin_Art { get; set; }    
        public bool BildschirmAnsicht { get; set; }
        /// <summary>
        /// Stored as an integer column and converted back to bool when read.
        /// </summary>
        public bool Termin_Erinnerung { get; set; }
        #region "Methoden"

        #region "Ändern"
        /// <summary>
        /// Updates only the reminder flag, the reminder date and time and the screen display flag
        /// of an existing appointment; date, texts and type stay as stored.
        /// </summary>
        public bool TerminAendern(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string str_SQL = "";
            Boolean booRueckmeldung = false;

            Pruefen(LSQLServer);
            // Only NR > 0 counts as a stored record; otherwise nothing is written and the method
            // returns false.
            if (NR >0)
            {
                #region "Update"
                str_SQL = "";

                str_SQL += " Update [Termin] set ";
                str_SQL += "Termin_Erinnerung      = @Termin_Erinnerung, ";
                str_SQL += "Erinnerungs_Uhrzeit    = @Erinnerungs_Uhrzeit, ";
                str_SQL += "Erinnerungs_Datum      = @Erinnerungs_Datum, ";
                str_SQL += "BildschirmAnsicht      = @BildschirmAnsicht ";
                str_SQL += "WHERE NR               = @NR ";

                #endregion "Update"








                using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
                {
                    DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                    cmd.CommandText = str_SQL;
                    cmd.Connection = con;
                    // Booleans are sent as Int32 through Help.CInt, so the column holds integers
                    // that Auslesen reads back with Convert.ToBoolean.
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Termin_Erinnerung", DbType.Int32, LSQLServer, Help.CInt(this.Termin_Erinnerung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Erinnerungs_Uhrzeit", DbType.DateTime, LSQLServer, this.Erinnerungs_Uhrzeit));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Erinnerungs_Datum", DbType.DateTime, LSQLServer, this.Erinnerungs_Datum));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@BildschirmAnsicht", DbType.Int32, LSQLServer, Help.CInt(this.BildschirmAnsicht)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, this.NR));
                    Boolean bConOpened = false;
                    try
                    {
                        FIMANDatenbank.GetTimeout(cmd, LMandant);
                        // bConOpened records whether conOpen opened the connection, so conClose in
                        // finally is told whether this method opened it.
                        bConOpened = FIMANDatenbank.conOpen(con);
                        cmd.ExecuteNonQuery();
                        booRueckmeldung = true;
                    }
                    catch (Exception ex)
                    {
                        booRueckmeldung = false;
                        FIMANLogging.WriteErrorLog("ERROR", "FIMANTermin_TerminAendern", ex);

                        // The error is logged and rethrown, so a failure reaches the caller as an
                        // exception, and false is only returned when NR is not positive.
                        throw;
                    }
                    finally
                    {
                        FIMANDatenbank.conClose(bConOpened, con);
                    }
                }




       } //If Nr >0

            return booRueckmeldung;
        }





        #endregion "Ändern"


        #region "Erinnerung_Ändern"
        /// <summary>
        /// Writes only Termin_Erinnerung for the record NR; all other columns stay unchanged.
        /// </summary>
        public bool ErinnerungAendern(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string str_SQL = "";
            Boolean booRueckmeldung = false;

            Pruefen(LSQLServer);
            if (NR > 0)
            {
                #region "Update"
                str_SQL = "";

                str_SQL += " Update [Termin] set ";
                str_SQL += "Termin_Erinnerung      = @Termin_Erinnerung ";
                str_SQL += "WHERE NR               = @NR ";

                #endregion "Update"








                using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
                {
                    DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                    cmd.CommandText = str_SQL;
                    cmd.Connection = con;
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Termin_Erinnerung", DbType.Int32, LSQLServer, Help.CInt(this.Termin_Erinnerung)));

                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, this.NR));
                    Boolean bConOpened = false;
                    try
                    {
                        FIMANDatenbank.GetTimeout(cmd, LMandant);
                        bConOpened = FIMANDatenbank.conOpen(con);
                        cmd.ExecuteNonQuery();
                        booRueckmeldung = true;
                    }
                    catch (Exception ex)
                    {
                        booRueckmeldung = false;
                        FIMANLogging.WriteErrorLog("ERROR", "FIMANTermin_ErinnerungAendern", ex);

                        throw;
                    }
                    finally
                    {
                        FIMANDatenbank.conClose(bConOpened, con);
                    }
                }




            } //If Nr >0

            return booRueckmeldung;
        }





        #endregion "ErinnerungAendern"




        #region "Change"
        /// <summary>
        /// Takes ownership of con: the using block disposes it, so the caller must pass a
        /// connection it will not use again.
        /// </summary>
        private Boolean Change(string LStr_SQL, System.Data.Common.DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            Boolean booRueckmeldung = false;
            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;




                // Every field is bound, so the public Change overwrites all appointment columns
                // with the object's current values.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Termin_Datum", DbType.DateTime, LSQLServer, this.Termin_Datum));
                
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Termin_Uhrzeit", DbType.DateTime, LSQLServer, this.Termin_Uhrzeit));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Erinnerungs_Datum", DbType.DateTime, LSQLServer, this.Erinnerungs_Datum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Erinnerungs_Uhrzeit", DbType.DateTime, LSQLServer, this.Erinnerungs_Uhrzeit));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Termin_Text1", DbType.String, LSQLServer, this.Termin_Text1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Termin_Text2", DbType.String, LSQLServer, this.Termin_Text2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Termin_Art", DbType.Int32, LSQLServer, this.Termin_Art));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BildschirmAnsicht", DbType.Int32, LSQLServer, Help.CInt(this.BildschirmAnsicht)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Termin_Erinnerung", DbType.Int32, LSQLServer, Help.CInt(this.Termin_Erinnerung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, this.NR));
                Boolean bConOpened = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    bConOpened = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    booRueckmeldung = true;
                }
                catch (Exception ex)
                {
                    booRueckmeldung = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANTermin_change", ex);

                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(bConOpened, con);
                }
            } 
            return booRueckmeldung;
        }


        /// <summary>
        /// Full update of an existing appointment; does nothing and returns false when NR is not
        /// positive.
        /// </summary>
        public Boolean Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string str_SQL = " Update [Termin] set ";
            str_SQL += "Termin_Datum           = @Termin_Datum,";
            
            str_SQL += "Termin_Uhrzeit         = @Termin_Uhrzeit,";
            str_SQL += "Erinnerungs_Datum      = @Erinnerungs_Datum,";
            str_SQL += "Erinnerungs_Uhrzeit    = @Erinnerungs_Uhrzeit,";
            str_SQL += "Termin_Text1           = @Termin_Text1,";
            str_SQL += "Termin_Text2           = @Termin_Text2,";
            str_SQL += "Termin_Art             = @Termin_Art,";
            str_SQL += "BildschirmAnsicht      = @BildschirmAnsicht,";
            str_SQL += "Termin_Erinnerung      = @Termin_Erinnerung ";
            str_SQL += "WHERE NR               = @NR ";
            Boolean booRueckmeldung = false;
            Pruefen(LSQLServer);

            if (NR > 0)
            {
                // The connection is handed to the private Change, which disposes it.
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                booRueckmeldung = Change(str_SQL, con, LMandant, LSQLServer);
            }
            return booRueckmeldung;

        }
        #endregion "Change"


        #region "Add"
        /// <summary>
        /// Takes ownership of con like Change; the using block disposes it after the insert.
        /// </summary>
        private Boolean Add(string LStr_SQL, System.Data.Common.DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            Boolean booRueckmeldung = false;
            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;


                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Termin_Datum", DbType.DateTime, LSQLServer, this.Termin_Datum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Termin_Uhrzeit", DbType.DateTime, LSQLServer, this.Termin_Uhrzeit));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Erinnerungs_Datum", DbType.DateTime, LSQLServer, this.Erinnerungs_Datum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Erinnerungs_Uhrzeit", DbType.DateTime, LSQLServer, this.Erinnerungs_Uhrzeit));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Termin_Text1", DbType.String, LSQLServer, this.Termin_Text1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Termin_Text2", DbType.String, LSQLServer, this.Termin_Text2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Termin_Art", DbType.Int32, LSQLServer, this.Termin_Art));
                // Here BildschirmAnsicht is bound as DbType.Boolean, while the update methods bind
                // the same column as Int32 via Help.CInt.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BildschirmAnsicht", DbType.Boolean, LSQLServer, this.BildschirmAnsicht));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Termin_Erinnerung", DbType.Int32, LSQLServer, Help.CInt(this.Termin_Erinnerung)));
                Boolean bConOpened = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    bConOpened = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    booRueckmeldung = true;
                }
                catch (Exception ex)
                {
                    booRueckmeldung = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANTermin_add", ex);

                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(bConOpened, con);
                }
            }
            return booRueckmeldung;
        }

        /// <summary>
        /// Inserts a new appointment; NR is not part of the insert, and this object's NR is left
        /// unchanged after the insert.
        /// </summary>
        public Boolean Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string str_SQL = "INSERT INTO [Termin] (";

            str_SQL += "Termin_Datum ,";
            str_SQL += "Termin_Uhrzeit ,";
            str_SQL += "Erinnerungs_Datum ,";
            str_SQL += "Erinnerungs_Uhrzeit ,";
            str_SQL += "Termin_Text1 ,";
            str_SQL += "Termin_Text2 ,";
            str_SQL += "Termin_Art ,";
            str_SQL += "BildschirmAnsicht ,";
            str_SQL += "Termin_Erinnerung )";
            str_SQL += "Values (@Termin_Datum ";
            str_SQL += ",@Termin_Uhrzeit ";
            str_SQL += ",@Erinnerungs_Datum";
            str_SQL += ",@Erinnerungs_Uhrzeit";
            str_SQL += ",@Termin_Text1";
            str_SQL += ",@Termin_Text2";
            str_SQL += ",@Termin_Art";
            str_SQL += ",@BildschirmAnsicht";
            str_SQL += ",@Termin_Erinnerung)";



            // Pruefen trims the texts and replaces early dates before they are bound.
            Pruefen(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Add(str_SQL, con, LMandant, LSQLServer);

        }
        #endregion "Add"

        #region "Read"

        /// <summary>
        /// The connection is not wrapped in using here; conClose in finally is the only cleanup.
        /// </summary>
        private Boolean Read(string LStr_SQL, int SuchID, System.Data.Common.DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {


            Boolean booRueckmeldung = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            Boolean bConOpened = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStr_SQL;

                // The parameter is named @Nr while the SQL uses @nr and the column NR.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, SuchID));
                bConOpened = FIMANDatenbank.conOpen(con);

                // Auslesen fills this object from the first and any further matching rows and
                // returns true only if at least one row was read.
                booRueckmeldung = Auslesen(booRueckmeldung, cmd);


            }
            catch (Exception ex)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANTermin_read", ex);

                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(bConOpened, con);
            }




            return booRueckmeldung;
        }

        /// <summary>
        /// Loads the appointment with NR = SuchID into this object; returns false and leaves the
        /// fields untouched if no row matches.
        /// </summary>
        public Boolean Read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string str_SQL = "Select * from [Termin] WHERE NR=@nr order by Termin_Datum  ASC";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Read(str_SQL, SuchID, con, LMandant, LSQLServer);
        }
        #endregion "Read"


        #region "Liste"
        /// <summary>
        /// Returns every appointment ordered by Termin_Datum ascending; an empty table gives an
        /// empty list, never null.
        /// </summary>
        public static List<FIMANTermin> Liste(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANTermin> liste = new List<FIMANTermin>();
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            Boolean bConOpened = false;
            try
            {
                string str_SQL = "";
                #region "Standard"
                str_SQL = "Select * from [Termin] order by Termin_Datum  ASC";
                #endregion

                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.Connection = con;
                FIMANDatenbank.GetTimeout(cmd, LMandant);



                cmd.CommandText = str_SQL;
                bConOpened = FIMANDatenbank.conOpen(con);
                // Auslesen opens the reader on the already opened connection; the connection is
                // closed in finally here.
                liste = FIMANTermin.Auslesen(cmd);

            }









            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANTermin_Liste", ex);

                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(bConOpened, con);
            }


            return liste;
        }

        /// <summary>
        /// Expects cmd to have an open connection; rows with NR &lt;= 0 are skipped.
        /// </summary>
        private static List<FIMANTermin> Auslesen(DbCommand cmd)
        {
            List<FIMANTermin> liste = new List<FIMANTermin>();
            try
            {
                DbDataReader dr = cmd.ExecuteReader();
                while (dr.Read())
                {
                    FIMANTermin mf = new FIMANTermin();
                    mf.NR = FIMANDatenbank.IntMyDataReader(dr, "NR");
                    mf.Termin_Datum = FIMANDatenbank.DatetimeMyDataReader(dr, "Termin_Datum");
                    mf.Termin_Uhrzeit = FIMANDatenbank.DatetimeMyDataReader(dr, "Termin_Uhrzeit");
                    mf.Erinnerungs_Datum = FIMANDatenbank.DatetimeMyDataReader(dr, "Erinnerungs_Datum");
                    mf.Erinnerungs_Uhrzeit = FIMANDatenbank.DatetimeMyDataReader(dr, "Erinnerungs_Uhrzeit");

                    mf.Termin_Text1 = FIMANDatenbank.StringMyDataReader(dr, "Termin_Text1");
                    mf.Termin_Text2 = FIMANDatenbank.StringMyDataReader(dr, "Termin_Text2");
                    mf.Termin_Art = FIMANDatenbank.IntMyDataReader(dr, "Termin_Art");
                    // The flag columns are read as integers, so any nonzero value becomes true.
                    mf.BildschirmAnsicht = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(dr, "BildschirmAnsicht"));
                    mf.Termin_Erinnerung = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(dr, "Termin_Erinnerung"));
                    // Rows whose NR reads as zero or less are dropped from the list.
                    if (mf.NR > 0) liste.Add(mf);

                }
                dr.Close();
            }

            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANTermin_auslesen", ex);

                throw;
            }
            return liste;
        }
        #endregion "Liste"


        #region "Delete"
        /// <summary>
        /// Deletes the row with this object's NR; no NR check is made, so a nonexistent NR deletes
        /// nothing but still returns true.
        /// </summary>
        public Boolean Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean booRueckmeldung = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));
            Boolean bConOpened = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                bConOpened = FIMANDatenbank.conOpen(con);

               cmd.CommandText = "Delete from [Termin] WHERE NR= @NR";
                cmd.ExecuteNonQuery();

                booRueckmeldung = true;
            }
            catch (Exception ex)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANTermin_delete", ex);
                
                throw;
            }
            finally
            {
                // conClose is called in finally, so the connection is closed on success and on failure.
                FIMANDatenbank.conClose(bConOpened, con);
            }

            return booRueckmeldung;
        }
        #endregion "Delete"

        #region "Auslesen"
        /// <summary>
        /// If several rows match, the last one read wins, because every row overwrites the same
        /// fields.
        /// </summary>
        private Boolean Auslesen(Boolean booRueckmeldung, DbCommand cmd)
        {
            try
            {
                DbDataReader dr = cmd.ExecuteReader();

                while (dr.Read())
                {
                    NR = FIMANDatenbank.IntMyDataReader(dr, "NR");
                    this.NR = FIMANDatenbank.IntMyDataReader(dr, "NR");
                    this.Termin_Datum = FIMANDatenbank.DatetimeMyDataReader(dr, "Termin_Datum");
                    this.Termin_Uhrzeit = FIMANDatenbank.DatetimeMyDataReader(dr, "Termin_Uhrzeit");
                    this.Erinnerungs_Datum = FIMANDatenbank.DatetimeMyDataReader(dr, "Erinnerungs_Datum");
                    this.Erinnerungs_Uhrzeit = FIMANDatenbank.DatetimeMyDataReader(dr, "Erinnerungs_Uhrzeit");
                    this.Termin_Text1 = FIMANDatenbank.StringMyDataReader(dr, "Termin_Text1");
                    this.Termin_Text2 = FIMANDatenbank.StringMyDataReader(dr, "Termin_Text2");
                    this.Termin_Art = FIMANDatenbank.IntMyDataReader(dr, "Termin_Art");
                    this.BildschirmAnsicht = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(dr, "BildschirmAnsicht"));
                    this.Termin_Erinnerung = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(dr, "Termin_Erinnerung"));
                    booRueckmeldung = true;
                }

            }

            catch (Exception ex)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANTermin_auslesen", ex);

                throw;
            }
            return booRueckmeldung;
        }
        #endregion "Auslesen"


        #region "Pruefen"
        /// <summary>
        /// Normalizes fields before writing: both texts are passed through LaengenPrüfung with
        /// limit 250, and any date before OA day 40000 is replaced by DateTime.Now.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            try
            {
                this.Termin_Text1 = FIMANDatenbank.LaengenPrüfung(this.Termin_Text1, 250);
                this.Termin_Text2 = FIMANDatenbank.LaengenPrüfung(this.Termin_Text2, 250);

                // OA date 40000 counts days from 30 Dec 1899, which is 6 Jul 2009, so
                // DateTime.MinValue and any earlier date are replaced.
                DateTime OADatum = DateTime.FromOADate(40000);
                // Replacing uses the full current date and time, so a missing date also gets the
                // current time of day.
                if (this.Termin_Datum < OADatum) this.Termin_Datum = DateTime.Now;
                if (this.Termin_Uhrzeit < OADatum) this.Termin_Uhrzeit = DateTime.Now;
                if (this.Erinnerungs_Datum < OADatum) this.Erinnerungs_Datum = DateTime.Now;
                if (this.Erinnerungs_Uhrzeit < OADatum) this.Erinnerungs_Uhrzeit = DateTime.Now;

            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANTermin_Stamm_pruefen", ex);
                throw;
            }
        }
        #endregion "Pruefen"
        #endregion  "Methoden"

    }

}
