using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;


namespace FIMAN
{
    /// <summary>
    /// One depreciation booking. Only Buchungsjahr, Datum, af_NR and jo_NR are written on insert;
    /// the jo* fields, Adresse_Schluessel and joBuchungsquelle are filled only when read back
    /// through the journal join.
    /// </summary>
    public class FIMANAfaBuchungen
    {
        public int NR { get; set; }
        public string Buchungsjahr { get; set; }
        public DateTime Datum { get; set; }
        public DateTime joDatum { get; set; }
        public int af_NR { get; set; }
        public int jo_NR { get; set; }
        public string joBeleg { get; set; }
        public bool joKontrolle { get; set; }
        public string joText1 { get; set; }
        public string joText2 { get; set; }
        public string joText3 { get; set; }
        public string joText4 { get; set; }
        public string joText5 { get; set; }
        public string joText6 { get; set; }
        public string joSollKontoEinzelbuchung { get; set; }
        public string joHabenKontoEinzelbuchung { get; set; }
        public Double joBetragEinzelbuchung { get; set; }
        public int Adresse_Schluessel { get; set; }
        public int joBuchungsquelle { get; set; }


        private bool Add(string LStr_SQL,
              DbConnection con,
              FIMANMandant LMandant,
              SQLDatenbank LSQLServer)
        {
            bool lblnReturn = false;

            // The using block disposes the connection handed in by the caller, so each connection
            // serves one insert only.
            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Buchungsjahr", DbType.String, LSQLServer, Buchungsjahr));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Datum", DbType.DateTime, LSQLServer, Datum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@af_NR", DbType.Int32, LSQLServer, af_NR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@jo_NR", DbType.Int32, LSQLServer, jo_NR));
                bool lblnOpenConnection = false;


                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    // conOpen reports whether it opened the connection, and conClose in the
                    // finally block gets that flag, so a connection that was already open is left
                    // in the state it was found.
                    lblnOpenConnection = FIMANDatenbank.conOpen(con);

                    cmd.ExecuteNonQuery();

                    lblnReturn = true;
                }
                catch (Exception ex)
                {
                    // The exception is logged and rethrown, so this method never returns false;
                    // callers get either true or the exception.
                    lblnReturn = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANAfaBuchungen_add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(lblnOpenConnection, con);
                }
            }
            return lblnReturn;
        }


        /// <summary>
        /// Inserts this booking. The four columns named here must match the four parameters bound
        /// in the private Add.
        /// </summary>
        public bool Add( SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string lstrSQL = "INSERT INTO [FiBuAFABuchungen] (";
            lstrSQL += "Buchungsjahr ,";
            lstrSQL += "Datum ,";
            lstrSQL += "af_NR ,";
            lstrSQL += "jo_NR )";

            lstrSQL += "Values (@Buchungsjahr";
            lstrSQL += ",@Datum";
            lstrSQL += ",@af_NR";
            lstrSQL += ",@jo_NR)";

            // Pruefen runs before the connection is fetched, so a failed length check throws
            // before any database work.
            Pruefen(LSQLServer);

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            return Add(lstrSQL, con, LMandant, LSQLServer);
        }

        static private List<FIMANAfaBuchungen> Liste(string LStrSQL,
                                             List<DbParameter> ParameterListe,
                                             DbConnection con,
                                             FIMANMandant LMandant,
                                             SQLDatenbank LSQLServer)
        {
            List<FIMANAfaBuchungen> lLst_AfaBuchung = new List<FIMANAfaBuchungen>();
            DbCommand lCmd = FIMANDatenbank.Command(LSQLServer);

            foreach (DbParameter item in ParameterListe)
            {
                // Parameters with a null Value are skipped, so the SQL must not depend on them; a
                // missing value then fails at execution instead of being sent as NULL.
                if (item.Value != null)
                {
                    lCmd.Parameters.Add(FIMANDatenbank.Parameter(item.ParameterName, item.DbType, LSQLServer, item.Value));
                }
            }

            lCmd.Connection = con;

            bool lblnOpenConnection = false;

            try
            {
                FIMANDatenbank.GetTimeout(lCmd, LMandant);
                lCmd.CommandText = LStrSQL;

                lblnOpenConnection = FIMANDatenbank.conOpen(con);

                lLst_AfaBuchung = Auslesen(lCmd, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAfaBuchungen_Liste", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(lblnOpenConnection, con);
            }

            return lLst_AfaBuchung;
        }

        /// <summary>
        /// Lists all bookings of one asset together with their journal details.
        /// </summary>
        static public List<FIMANAfaBuchungen> Liste(int LInt_af_NR, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANAfaBuchungen> lLst_AfaBuchung = new List<FIMANAfaBuchungen>();

            string lStrSQL = "Select * from [FiBuAFABuchungen] ";
            // The inner join leaves out any booking whose jo_NR has no matching jo_ID in the
            // journal. Rows come oldest first by the booking's own Datum, not by joDatum.
            lStrSQL += " inner join [FiBuJOURNAL] on jo_NR = jo_ID where af_NR = @af_NR order by Datum ASC";

            List<DbParameter> lst_Parameter = new List<DbParameter>();

            lst_Parameter.Add(FIMANDatenbank.Parameter("@af_NR", DbType.Int32, LSQLServer, LInt_af_NR));

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            return Liste(lStrSQL, lst_Parameter, con, LMandant, LSQLServer);
        }


        /// <summary>
        /// Reads every row of the command's result into bookings. The caller opens and closes the
        /// connection; this method closes only the reader.
        /// </summary>
        static private List<FIMANAfaBuchungen> Auslesen(DbCommand cmd,
                                                     FIMANMandant LMandant)
        {
            List<FIMANAfaBuchungen> lLst_Buchung = new List<FIMANAfaBuchungen>();

            try
            {
                DbDataReader Dr_Adr = cmd.ExecuteReader();

                while (Dr_Adr.Read())
                {
                    FIMANAfaBuchungen lBuchung = new FIMANAfaBuchungen();
                    lBuchung.NR = FIMANDatenbank.IntMyDataReader(Dr_Adr, "NR");
                    // Buchungsjahr is read from the journal column joBUCHUNGSJAHR, not from the
                    // booking's own column, so a listed booking shows the journal entry's fiscal
                    // year.
                    lBuchung.Buchungsjahr = FIMANDatenbank.StringMyDataReader(Dr_Adr, "joBUCHUNGSJAHR");
                    lBuchung.Datum = FIMANDatenbank.DatetimeMyDataReader(Dr_Adr, "Datum");
                    lBuchung.joDatum = FIMANDatenbank.DatetimeMyDataReader(Dr_Adr, "joDatum");
                    lBuchung.af_NR = FIMANDatenbank.IntMyDataReader(Dr_Adr, "af_NR");
                    lBuchung.jo_NR = FIMANDatenbank.IntMyDataReader(Dr_Adr, "jo_NR");
                    lBuchung.joBeleg = FIMANDatenbank.StringMyDataReader(Dr_Adr, "joBeleg");
                    lBuchung.joKontrolle = FIMANDatenbank.BooleanMyDataReader(Dr_Adr, "joKontrolle");
                    lBuchung.joText1 = FIMANDatenbank.StringMyDataReader(Dr_Adr, "joText1");
                    lBuchung.joText2 = FIMANDatenbank.StringMyDataReader(Dr_Adr, "joText2");
                    lBuchung.joText3 = FIMANDatenbank.StringMyDataReader(Dr_Adr, "joText3");
                    lBuchung.joText4 = FIMANDatenbank.StringMyDataReader(Dr_Adr, "joText4");
                    lBuchung.joText5 = FIMANDatenbank.StringMyDataReader(Dr_Adr, "joText5");
                    lBuchung.joText6 = FIMANDatenbank.StringMyDataReader(Dr_Adr, "joText6");
                    lBuchung.joSollKontoEinzelbuchung = FIMANDatenbank.StringMyDataReader(Dr_Adr, "joSollKontoEinzelbuchung");
                    lBuchung.joHabenKontoEinzelbuchung = FIMANDatenbank.StringMyDataReader(Dr_Adr, "joHabenKontoEinzelbuchung");
                    lBuchung.joBetragEinzelbuchung = FIMANDatenbank.DoubleMyDataReader(Dr_Adr, "joBetragEinzelbuchung");
                    lBuchung.Adresse_Schluessel = FIMANDatenbank.IntMyDataReader(Dr_Adr, "Adresse_Schluessel");
                    lBuchung.joBuchungsquelle = FIMANDatenbank.IntMyDataReader(Dr_Adr, "joBuchungsquelle");

                    // Rows whose NR reads as zero or less are dropped, so the list holds only
                    // bookings with a positive number.
                    if (lBuchung.NR > 0)
                    {
                        lLst_Buchung.Add(lBuchung);
                    }
                }

                Dr_Adr.Close();
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAfaBuchungen_auslesen", ex);
                throw;
            }

            return lLst_Buchung;
        }

        private void Pruefen(SQLDatenbank LSQLServer)
        {
            try
            {
                // Buchungsjahr is passed through the length check with a limit of 4 before it is
                // bound to @Buchungsjahr.
                Buchungsjahr = FIMANDatenbank.LaengenPrüfung(Buchungsjahr, 4);

            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAfaBuchungen_pruefen", ex);
                throw;
            }
        }
    }
}
